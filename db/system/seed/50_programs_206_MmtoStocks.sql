-- 206 MmtoStocks: the stock maintenance queries, under Stocks > Mantenimiento de Stocks.
SELECT standin.seed_program('Stocks', 'Mantenimiento de Stocks', 'CIRECALCTRANSF', 'Recálculo de Transferencias', 'Expertis.Application.ERP.MmtoStocks',
                            'Cyrinex.Expertis.Application.ERP.MmtoStocks.CIRecalcularTransferencia');
SELECT standin.seed_program('Stocks', 'Mantenimiento de Stocks', 'CIARTSINMOV', 'Artículos sin Movimientos', 'Expertis.Application.ERP.MmtoStocks',
                            'Cyrinex.Expertis.Application.ERP.MmtoStocks.CIArticuloSinMovimientos');
SELECT standin.seed_program('Stocks', 'Mantenimiento de Stocks', 'CITRAZALOTE', 'Trazabilidad de Lotes', 'Expertis.Application.ERP.MmtoStocks',
                            'Cyrinex.Expertis.Application.ERP.MmtoStocks.CITrazabilidadLote');
SELECT standin.seed_program('Stocks', 'Mantenimiento de Stocks', 'CIACTPRECIO', 'Actualización de Precio Medio', 'Expertis.Application.ERP.MmtoStocks',
                            'Cyrinex.Expertis.Application.ERP.MmtoStocks.CIActualizacionPrecio');
