-- 005 Bodega: the harvest queries under Bodega > Vendimia (the growers' vineyards, declared and delivered
-- weights by grower, the intakes' management).
SELECT standin.seed_program('Bodega', 'Vendimia', 'BDGCICARTILLISTAFINCA', 'Fincas de Cartillistas', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgCICartillistaFinca');
SELECT standin.seed_program('Bodega', 'Vendimia', 'BDGCIDECLARADO', 'Declarado por Cartillista', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgCIDeclarado');
SELECT standin.seed_program('Bodega', 'Vendimia', 'BDGCIENTREGADO', 'Entregado por Cartillista', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgCIEntregado');
SELECT standin.seed_program('Bodega', 'Vendimia', 'BDGCIGESTIONVENDIMIA', 'Gestión de Entradas de Uva', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgCIGestionVendimia');
