-- 036 ImpresionFacturasVenta: the sales invoices' printing and electronic issue (MntoPrintFV,
-- alias MNTPRINTFV), under Ventas > Facturas; its view's entity is FacturaVentaCabecera.
SELECT standin.seed_program('Ventas', 'Facturas', 'MNTPRINTFV', 'Impresión de Facturas', 'Expertis.Application.ERP.ImpresionFacturasVenta',
                            'Cyrinex.Expertis.Application.ERP.ImpresionFacturasVenta.MntoPrintFV');
