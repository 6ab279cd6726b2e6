-- 005 Bodega: the wine entries (BdgEntradaVino, opened by its alias BDGENTVIN from the queries, the wine's
-- origin and the declarations) under Bodega > Vendimia, their lines' entities (064 Expertis.Business.Bodega),
-- the entries query and the contracts' wine entries query.
SELECT standin.seed_entity('BdgEntradaVino', 'tbBdgEntradaVino', 'Cyrinex.Expertis.Business.Bodega.BdgEntradaVino', 'Expertis.Business.Bodega', 'NEntrada', '{NEntrada}', '{Fecha,IDProveedor,IDArticulo}');
SELECT standin.seed_entity('BdgEntradaVinoDeposito', 'tbBdgEntradaVinoDeposito', 'Cyrinex.Expertis.Business.Bodega.BdgEntradaVinoDeposito', 'Expertis.Business.Bodega', NULL, '{IDLinea}', '{IDDeposito,IDArticulo,Cantidad}');
SELECT standin.seed_entity('BdgEntradaVinoFinca', 'tbBdgEntradaVinoFinca', 'Cyrinex.Expertis.Business.Bodega.BdgEntradaVinoFinca', 'Expertis.Business.Bodega', NULL, '{NEntrada,IDFinca}', '{Porcentaje,Cantidad}');
SELECT standin.seed_entity('BdgEntradaVinoVariedad', 'tbBdgEntradaVinoVariedad', 'Cyrinex.Expertis.Business.Bodega.BdgEntradaVinoVariedad', 'Expertis.Business.Bodega', NULL, '{NEntrada,IDVariedad}', '{Porcentaje,Cantidad}');
SELECT standin.seed_entity('BdgEntradaVinoAnalisis', 'tbBdgEntradaVinoAnalisis', 'Cyrinex.Expertis.Business.Bodega.BdgEntradaVinoAnalisis', 'Expertis.Business.Bodega', NULL, '{NEntrada,IDVariable}', '{Valor}');

SELECT standin.seed_program('Bodega', 'Vendimia', 'BDGENTVIN', 'Entradas de Vino', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgEntradaVino');
SELECT standin.seed_program('Bodega', 'Vendimia', 'BDGCIENTVIN', 'Gestión de Entradas de Vino', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgCIGestionEntradasVino');
SELECT standin.seed_program('Bodega', 'Vendimia', 'BDGCICONTRATO', 'Entradas de Vino por Contrato', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgCIContrato');
