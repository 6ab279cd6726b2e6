-- 027 Encuestas: the satisfaction surveys of customers, suppliers and accounts (CRM companies),
-- one program per origin (the alias picks it), under Ventas > CRM.
SELECT standin.seed_program('Ventas', 'CRM', 'ENCUCLI', 'Encuestas Clientes', 'Expertis.Application.ERP.Encuestas',
                            'Cyrinex.Expertis.Application.ERP.Encuestas.MntoEncuestasSatisfaccion');
SELECT standin.seed_program('Ventas', 'CRM', 'ENCUPROV', 'Encuestas Proveedores', 'Expertis.Application.ERP.Encuestas',
                            'Cyrinex.Expertis.Application.ERP.Encuestas.MntoEncuestasSatisfaccion');
SELECT standin.seed_program('Ventas', 'CRM', 'ENCUCUEN', 'Encuestas Cuentas', 'Expertis.Application.ERP.Encuestas',
                            'Cyrinex.Expertis.Application.ERP.Encuestas.MntoEncuestasSatisfaccion');
