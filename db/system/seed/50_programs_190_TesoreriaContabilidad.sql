-- 190 TesoreriaContabilidad: the portfolio compared with the ledger, for customers and suppliers,
-- under Tesorería > Cartera y Contabilidad.
SELECT standin.seed_program('Tesorería', 'Cartera y Contabilidad', 'CONSALDOC', 'Saldos de Cartera y Contabilidad de Clientes',
                            'Expertis.Application.ERP.TesoreriaContabilidad', 'Cyrinex.Expertis.Application.ERP.TesoreriaContabilidad.TesConta');
SELECT standin.seed_program('Tesorería', 'Cartera y Contabilidad', 'CONSALDOP', 'Saldos de Cartera y Contabilidad de Proveedores',
                            'Expertis.Application.ERP.TesoreriaContabilidad', 'Cyrinex.Expertis.Application.ERP.TesoreriaContabilidad.TesConta');
SELECT standin.seed_program('Tesorería', 'Cartera y Contabilidad', 'CONSALDOFC', 'Saldos de Clientes a Fecha',
                            'Expertis.Application.ERP.TesoreriaContabilidad', 'Cyrinex.Expertis.Application.ERP.TesoreriaContabilidad.TesContaFecha');
SELECT standin.seed_program('Tesorería', 'Cartera y Contabilidad', 'CONSALDOFP', 'Saldos de Proveedores a Fecha',
                            'Expertis.Application.ERP.TesoreriaContabilidad', 'Cyrinex.Expertis.Application.ERP.TesoreriaContabilidad.TesContaFecha');
SELECT standin.seed_program('Tesorería', 'Cartera y Contabilidad', 'CONSALDOFDC', 'Desglose de Cartera de Clientes a Fecha',
                            'Expertis.Application.ERP.TesoreriaContabilidad', 'Cyrinex.Expertis.Application.ERP.TesoreriaContabilidad.TesContaFechaDesglose');
SELECT standin.seed_program('Tesorería', 'Cartera y Contabilidad', 'CONSALDOFDP', 'Desglose de Cartera de Proveedores a Fecha',
                            'Expertis.Application.ERP.TesoreriaContabilidad', 'Cyrinex.Expertis.Application.ERP.TesoreriaContabilidad.TesContaFechaDesglose');
-- The leasing debt against its pending instalments (CISaldoLeasing).
SELECT standin.seed_program('Tesorería', 'Cartera y Contabilidad', 'CISALDOLEASING', 'Comparación Saldos Leasing',
                            'Expertis.Application.ERP.TesoreriaContabilidad', 'Cyrinex.Expertis.Application.ERP.TesoreriaContabilidad.CISaldoLeasing');
