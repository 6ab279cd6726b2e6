-- 005 Bodega: the growers under Bodega > Vendimia (BdgCartillista, the alias the intake and the intakes'
-- queries open it by), with their cards' breakdowns by municipality, vineyard and variety.
SELECT standin.seed_entity('BdgCartillistaMunicipio', 'tbBdgCartillistaVendimiaMunicipio', 'Cyrinex.Expertis.Business.Bodega.BdgCartillistaMunicipio', 'Expertis.Business.Bodega', NULL, '{IDCartillista,Vendimia,IDMunicipio}', '{MaxT,MaxB}');
SELECT standin.seed_entity('BdgCartillistaFinca', 'tbBdgCartillistaVendimiaFinca', 'Cyrinex.Expertis.Business.Bodega.BdgCartillistaFinca', 'Expertis.Business.Bodega', NULL, '{IDCartillista,Vendimia,IDFinca}', '{Maximo}');
SELECT standin.seed_entity('BdgCartillistaVariedad', 'tbBdgCartillistaVendimiaVariedad', 'Cyrinex.Expertis.Business.Bodega.BdgCartillistaVariedad', 'Expertis.Business.Bodega', NULL, '{IDCartillista,Vendimia,IDVariedad}', '{Maximo}');
SELECT standin.seed_program('Bodega', 'Vendimia', 'BdgCartillista', 'Cartillistas', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgCartillista');
