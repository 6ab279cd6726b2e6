-- 059 Tarifa: the entities TarifaEstado and TarifaOrden (Tarifa, TarifaArticulo, TarifaArticuloLinea
-- and ClienteTarifa are in 50_programs_196_Comercial.sql) and the screens, under Maestros >
-- Comercial: MntoTarifa (alias MTAR, which the customers' screen opens), the tariffs' states, the
-- tariffs in course and the tariffs of customers.
SELECT standin.seed_entity('TarifaEstado', 'tbMaestroTarifaEstado', 'Cyrinex.Expertis.Business.Negocio.TarifaEstado',
                           'Expertis.Business.Negocio', 'DescEstado', '{IDEstado}', '{DescEstado}');
SELECT standin.seed_entity('TarifaOrden', 'tbTarifaOrden', 'Cyrinex.Expertis.Business.Negocio.TarifaOrden',
                           'Expertis.Business.Negocio', NULL, '{IDTarifa}', '{Orden}');
SELECT standin.seed_program('Maestros', 'Comercial', 'MTAR', 'Tarifas', 'Expertis.Application.ERP.Tarifa',
                            'Cyrinex.Expertis.Application.ERP.Tarifa.MntoTarifa');
SELECT standin.seed_program('Maestros', 'Comercial', 'MTARESTADO', 'Estados de tarifa', 'Expertis.Application.ERP.Tarifa',
                            'Cyrinex.Expertis.Application.ERP.Tarifa.MntoEstadoTarifa');
SELECT standin.seed_program('Maestros', 'Comercial', 'MTARCURSO', 'Tarifas en curso', 'Expertis.Application.ERP.Tarifa',
                            'Cyrinex.Expertis.Application.ERP.Tarifa.MntoTarifaCurso');
SELECT standin.seed_program('Maestros', 'Comercial', 'MTARCLIENTE', 'Tarifas de clientes', 'Expertis.Application.ERP.Tarifa',
                            'Cyrinex.Expertis.Application.ERP.Tarifa.FrmTarifasCliente');
