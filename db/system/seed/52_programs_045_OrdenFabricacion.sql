-- 045 OrdenFabricacion: the complete order report and the structure control query (opened by the
-- report's "Ver Movimientos de Stocks Asociados a la Orden" as CIOFCTRLE).
SELECT standin.seed_program('Producción', 'Órdenes de fabricación', 'MCTLPRODOFCOMP', 'Control de Producción de O.F. Completa', 'Expertis.Application.ERP.OrdenFabricacion', 'Cyrinex.Expertis.Application.ERP.OrdenFabricacion.MntCtlProdOFCompleta');
SELECT standin.seed_program('Producción', 'Órdenes de fabricación', 'CIOFCTRLE', 'Movimientos de Stock de O.F.', 'Expertis.Application.ERP.OrdenFabricacion', 'Cyrinex.Expertis.Application.ERP.OrdenFabricacion.CIOFCtrlEstructura');
