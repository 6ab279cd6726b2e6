-- 103 CompClteProv: the compensation of collections and payments of a customer that is also a
-- supplier, under Ventas > Cobros (its split dialog is reached from it).
SELECT standin.seed_program('Ventas', 'Cobros', 'CICOMPCLTEPROV', 'Compensación de Cobros y Pagos', 'Expertis.Application.ERP.CompClteProv',
                            'Cyrinex.Expertis.Application.ERP.CompClteProv.CICompClteProv');
