-- 005 Bodega: the growers' invoicing of a harvest's payment term (BDGFACTURACION, Bodega > Vendimia) and
-- the entities of its grids and dialogs.
SELECT standin.seed_program('Bodega', 'Vendimia', 'BDGFACTURACION', 'Facturación de Vendimia', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgFacturacion');
SELECT standin.seed_entity('BdgProveedorVto', 'tbBdgProveedorVto', 'Cyrinex.Expertis.Business.Bodega.BdgProveedorVto', 'Expertis.Business.Bodega', NULL, '{IDVendimiaVto,IDProveedor,TipoVariedad}', '{IDProveedorGrupo,Vendimia,Fecha,KilosFra,PrecioFra,ImporteFra,Desglosado,IDFactura}');
SELECT standin.seed_entity('BdgEntradaVto', 'tbBdgEntradaVto', 'Cyrinex.Expertis.Business.Bodega.BdgEntradaVto', 'Expertis.Business.Bodega', NULL, '{IDVendimiaVto,IDEntrada,IDProveedor,TipoVariedad}', '{Kilos,Precio,Importe,IDLineaFactura}');
SELECT standin.seed_entity('BdgFraDesglose', 'tbBdgFraDesglose', 'Cyrinex.Expertis.Business.Bodega.BdgFraDesglose', 'Expertis.Business.Bodega', NULL, '{IDProveedor,TipoVariedad,IDProveedorFra}', '{Porcentaje}');
