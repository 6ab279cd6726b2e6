-- 030 FacturacionCompra: the self-invoicing of purchase delivery notes (MntoAutoFacturacion), under
-- Compras > Facturas.
SELECT standin.seed_program('Compras', 'Facturas', 'AUTOFACTC', 'Autofacturación de Albaranes de Compra', 'Expertis.Application.ERP.FacturacionCompra',
                            'Cyrinex.Expertis.Application.ERP.FacturacionCompra.MntoAutoFacturacion');
