-- 005 Bodega: the grape intake (BdgEntrada) under Bodega > Vendimia, its lines' and the growers'
-- entities (064 Expertis.Business.Bodega) and the enumerations its grids and combos list.
SELECT standin.seed_entity('BdgEntrada', 'tbBdgEntrada', 'Cyrinex.Expertis.Business.Bodega.BdgEntrada', 'Expertis.Business.Bodega', 'NEntrada', '{IDEntrada}', '{NEntrada,Vendimia,Fecha}');
SELECT standin.seed_entity('BdgEntradaAnalisis', 'tbBdgEntradaAnalisis', 'Cyrinex.Expertis.Business.Bodega.BdgEntradaAnalisis', 'Expertis.Business.Bodega', NULL, '{IDLinea}', '{IDVariable,Valor}');
SELECT standin.seed_entity('BdgEntradaVariedad', 'tbBdgEntradaVariedad', 'Cyrinex.Expertis.Business.Bodega.BdgEntradaVariedad', 'Expertis.Business.Bodega', NULL, '{IDLinea}', '{IDVariedad,Porcentaje}');
SELECT standin.seed_entity('BdgEntradaFinca', 'tbBdgEntradaFinca', 'Cyrinex.Expertis.Business.Bodega.BdgEntradaFinca', 'Expertis.Business.Bodega', NULL, '{IDLinea}', '{IDFinca,Porcentaje}');
SELECT standin.seed_entity('BdgEntradaCartillista', 'tbBdgEntradaCartillista', 'Cyrinex.Expertis.Business.Bodega.BdgEntradaCartillista', 'Expertis.Business.Bodega', NULL, '{IDLinea}', '{IDCartillista,Declarado}');
SELECT standin.seed_entity('BdgEntradaFacturacion', 'tbBdgEntradaFacturacion', 'Cyrinex.Expertis.Business.Bodega.BdgEntradaFacturacion', 'Expertis.Business.Bodega', NULL, '{IDEntradaFacturacion}', '{IDProveedor,Declarado}');
SELECT standin.seed_entity('BdgEntradaDeposito', 'tbBdgEntradaDeposito', 'Cyrinex.Expertis.Business.Bodega.BdgEntradaDeposito', 'Expertis.Business.Bodega', NULL, '{IDLinea}', '{IDDeposito,IDArticulo,Cantidad}');
SELECT standin.seed_entity('BdgCartillista', 'tbBdgCartillista', 'Cyrinex.Expertis.Business.Bodega.BdgCartillista', 'Expertis.Business.Bodega', 'DescCartillista', '{IDCartillista}', '{DescCartillista,IDProveedor}');
SELECT standin.seed_entity('BdgCartillistaVendimia', 'tbBdgCartillistaVendimia', 'Cyrinex.Expertis.Business.Bodega.BdgCartillistaVendimia', 'Expertis.Business.Bodega', 'NCartilla', '{IDCartillista,Vendimia}', '{NCartilla}');

SELECT standin.seed_program('Bodega', 'Vendimia', 'BDGENTR', 'Entradas de Uva', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgEntrada');

INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('BdgEnvaseEntrada', 'Granel', 0), ('BdgEnvaseEntrada', 'Cajas', 1), ('BdgEnvaseEntrada', 'Palets', 2),
       ('enumTipoFacturacion', 'Uva', 0), ('enumTipoFacturacion', 'Portes', 1)
ON CONFLICT DO NOTHING;

SELECT standin.seed_entity('BdgBodega', 'tbBdgBodega', 'Cyrinex.Expertis.Business.Bodega.BdgBodega', 'Expertis.Business.Bodega', 'DescBodega', '{IdBodega}', '{DescBodega}');
SELECT standin.seed_entity('BdgDestinoProducto', 'tbBdgMaestroDestinoProducto', 'Cyrinex.Expertis.Business.Bodega.BdgDestinoProducto', 'Expertis.Business.Bodega', 'DescDestinoProducto', '{IDDestinoProducto}', '{DescDestinoProducto}');
SELECT standin.seed_entity('BdgCategoriaProducto', 'tbBdgMaestroCategoriaProducto', 'Cyrinex.Expertis.Business.Bodega.BdgCategoriaProducto', 'Expertis.Business.Bodega', 'DescCategoriaProducto', '{IDCategoriaProducto}', '{DescCategoriaProducto}');

-- The intakes query, by grower's line.
SELECT standin.seed_program('Bodega', 'Vendimia', 'BDGCIENTRADAS', 'Consulta de Entradas de Uva', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgCIEntradas');
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('bdgTipoCartillista', 'Socio', 0), ('bdgTipoCartillista', 'NoSocio', 1)
ON CONFLICT DO NOTHING;
SELECT standin.seed_program('Bodega', 'Vendimia', 'BDGCIENTRADASDEP', 'Entradas de Uva por Depósito', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgCIEntradasDeposito');
SELECT standin.seed_program('Bodega', 'Vendimia', 'BDGCIENTRADASFINCA', 'Entradas de Uva por Finca', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgCIEntradasFinca');
SELECT standin.seed_program('Bodega', 'Vendimia', 'BDGCIENTRADASVAR', 'Entradas de Uva por Variedad', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgCIEntradasVariedad');
SELECT standin.seed_program('Bodega', 'Vendimia', 'BDGCIENTRADASFACT', 'Facturación de Entradas de Uva', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgCIEntradasFacturacion');
