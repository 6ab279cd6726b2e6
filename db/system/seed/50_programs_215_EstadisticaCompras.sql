-- 215 EstadisticaCompras: the purchase statistics and the purchase invoices' declaration marks,
-- under Compras > Estadísticas.
SELECT standin.seed_program('Compras', 'Estadísticas', 'ESTFACCOM', 'Estadística de Facturas de Compra', 'Expertis.Application.ERP.EstadisticaCompras',
                            'Cyrinex.Expertis.Application.ERP.EstadisticaCompras.EstFacCom');
SELECT standin.seed_program('Compras', 'Estadísticas', 'ESTFCDET', 'Estadística Detallada de Facturas de Compra', 'Expertis.Application.ERP.EstadisticaCompras',
                            'Cyrinex.Expertis.Application.ERP.EstadisticaCompras.EFCDetallada');
SELECT standin.seed_program('Compras', 'Estadísticas', 'ESTFCUNI', 'Facturas de Compra por Unidad', 'Expertis.Application.ERP.EstadisticaCompras',
                            'Cyrinex.Expertis.Application.ERP.EstadisticaCompras.EFCUnidad');
SELECT standin.seed_program('Compras', 'Estadísticas', 'ESTFCANOS', 'Facturas de Compra por Años', 'Expertis.Application.ERP.EstadisticaCompras',
                            'Cyrinex.Expertis.Application.ERP.EstadisticaCompras.EstadisticaFCAnos');
SELECT standin.seed_program('Compras', 'Estadísticas', 'ESTARTFC', 'Facturas de Compra por Artículo', 'Expertis.Application.ERP.EstadisticaCompras',
                            'Cyrinex.Expertis.Application.ERP.EstadisticaCompras.EstArtFC');
SELECT standin.seed_program('Compras', 'Estadísticas', 'ESTPROVFC', 'Facturas de Compra por Proveedor', 'Expertis.Application.ERP.EstadisticaCompras',
                            'Cyrinex.Expertis.Application.ERP.EstadisticaCompras.EstClteFC');
SELECT standin.seed_program('Compras', 'Estadísticas', 'ESTEXPCOMP', 'Expedientes de Compra', 'Expertis.Application.ERP.EstadisticaCompras',
                            'Cyrinex.Expertis.Application.ERP.EstadisticaCompras.CIExpedientesCompra');
SELECT standin.seed_program('Compras', 'Estadísticas', 'ESTACDET', 'Estadística Detallada de Albaranes de Compra', 'Expertis.Application.ERP.EstadisticaCompras',
                            'Cyrinex.Expertis.Application.ERP.EstadisticaCompras.CIDetallada');
SELECT standin.seed_program('Compras', 'Estadísticas', 'ESTACDETLOT', 'Albaranes de Compra por Lote', 'Expertis.Application.ERP.EstadisticaCompras',
                            'Cyrinex.Expertis.Application.ERP.EstadisticaCompras.CIDetalladaLote');
SELECT standin.seed_program('Compras', 'Estadísticas', 'ESTACANOS', 'Albaranes de Compra por Años', 'Expertis.Application.ERP.EstadisticaCompras',
                            'Cyrinex.Expertis.Application.ERP.EstadisticaCompras.CIPorAnos');
SELECT standin.seed_program('Compras', 'Facturas', 'ACTFACCOM', 'Actualizar Facturas de Compra', 'Expertis.Application.ERP.EstadisticaCompras',
                            'Cyrinex.Expertis.Application.ERP.EstadisticaCompras.ActFacCom');

-- An invoice's state without accounting (097 enumEstadoFacturaSinConta).
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enumEstadoFacturaSinConta', 'Todas', -1), ('enumEstadoFacturaSinConta', 'NoContabilizada', 0), ('enumEstadoFacturaSinConta', 'Contabilizada', 1)
ON CONFLICT DO NOTHING;
