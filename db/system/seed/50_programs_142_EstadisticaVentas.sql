-- 142 EstadisticaVentas: the sales statistics and the sales invoices' declaration marks, under
-- Ventas > Estadísticas.
SELECT standin.seed_program('Ventas', 'Estadísticas', 'ESTFACVEN', 'Estadística de Facturas de Venta', 'Expertis.Application.ERP.EstadisticaVentas',
                            'Cyrinex.Expertis.Application.ERP.EstadisticaVentas.EstFacVen');
SELECT standin.seed_program('Ventas', 'Estadísticas', 'DFVD', 'Estadística Detallada de Facturas de Venta', 'Expertis.Application.ERP.EstadisticaVentas',
                            'Cyrinex.Expertis.Application.ERP.EstadisticaVentas.EFVDetallada');
SELECT standin.seed_program('Ventas', 'Estadísticas', 'ESTFVUNI', 'Facturas de Venta por Unidad', 'Expertis.Application.ERP.EstadisticaVentas',
                            'Cyrinex.Expertis.Application.ERP.EstadisticaVentas.EFVUnidad');
SELECT standin.seed_program('Ventas', 'Estadísticas', 'ESTFVANOS', 'Facturas de Venta por Años', 'Expertis.Application.ERP.EstadisticaVentas',
                            'Cyrinex.Expertis.Application.ERP.EstadisticaVentas.EstadisticaFVAnos');
SELECT standin.seed_program('Ventas', 'Estadísticas', 'ESTARTFV', 'Facturas de Venta por Artículo', 'Expertis.Application.ERP.EstadisticaVentas',
                            'Cyrinex.Expertis.Application.ERP.EstadisticaVentas.EstArtFV');
SELECT standin.seed_program('Ventas', 'Estadísticas', 'ESTCLTEFV', 'Facturas de Venta por Cliente', 'Expertis.Application.ERP.EstadisticaVentas',
                            'Cyrinex.Expertis.Application.ERP.EstadisticaVentas.EstClteFV');
SELECT standin.seed_program('Ventas', 'Estadísticas', 'ESTALBVEN', 'Estadística de Albaranes de Venta', 'Expertis.Application.ERP.EstadisticaVentas',
                            'Cyrinex.Expertis.Application.ERP.EstadisticaVentas.EstAlbVen');
SELECT standin.seed_program('Ventas', 'Estadísticas', 'EAVD', 'Estadística Detallada de Albaranes de Venta', 'Expertis.Application.ERP.EstadisticaVentas',
                            'Cyrinex.Expertis.Application.ERP.EstadisticaVentas.EAVDetallada');
SELECT standin.seed_program('Ventas', 'Estadísticas', 'ESTAVDETLOT', 'Albaranes de Venta por Lote', 'Expertis.Application.ERP.EstadisticaVentas',
                            'Cyrinex.Expertis.Application.ERP.EstadisticaVentas.EAVLoteDetallada');
SELECT standin.seed_program('Ventas', 'Estadísticas', 'ESTAVANOS', 'Albaranes de Venta por Años', 'Expertis.Application.ERP.EstadisticaVentas',
                            'Cyrinex.Expertis.Application.ERP.EstadisticaVentas.EstadisticaAVAnos');
SELECT standin.seed_program('Ventas', 'Facturas', 'ACTFACVEN', 'Actualizar Facturas de Venta', 'Expertis.Application.ERP.EstadisticaVentas',
                            'Cyrinex.Expertis.Application.ERP.EstadisticaVentas.ActFacVen');
