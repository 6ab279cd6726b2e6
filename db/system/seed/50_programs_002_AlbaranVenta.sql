-- 002 AlbaranVenta: the sales delivery note screen and its queries, under Ventas > Albaranes.
SELECT standin.seed_program('Ventas', 'Albaranes', 'MALB', 'Albaranes de Venta', 'Expertis.Application.ERP.AlbaranVenta',
                            'Cyrinex.Expertis.Application.ERP.AlbaranVenta.MntoAlbaranVenta');
SELECT standin.seed_program('Ventas', 'Albaranes', 'CIGASTDIST', 'Gastos de Distribución', 'Expertis.Application.ERP.AlbaranVenta',
                            'Cyrinex.Expertis.Application.ERP.AlbaranVenta.CIGastosDistribucion');
SELECT standin.seed_program('Ventas', 'Albaranes', 'CIGASTPEND', 'Albaranes con Facturas de Gastos Pendientes', 'Expertis.Application.ERP.AlbaranVenta',
                            'Cyrinex.Expertis.Application.ERP.AlbaranVenta.CIGastosPendientes');
SELECT standin.seed_program('Ventas', 'Albaranes', 'CISEGARTV', 'Seguimiento de Artículos Vendidos', 'Expertis.Application.ERP.AlbaranVenta',
                            'Cyrinex.Expertis.Application.ERP.AlbaranVenta.CISeguimientoArticulosVenta');
SELECT standin.seed_program('Ventas', 'Albaranes', 'NOTATRANSP', 'Notas de Transportista', 'Expertis.Application.ERP.AlbaranVenta',
                            'Cyrinex.Expertis.Application.ERP.AlbaranVenta.NotaTransportista');
