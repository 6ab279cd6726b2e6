-- 005 Bodega: the vineyard screen (BdgFinca) under Bodega > Campo (alias MNTOFINCA, as the work
-- reports' queries open it), and its entities (064).
SELECT standin.seed_entity('BdgFincaHistorico', 'tbBdgFincaHistorico', 'Cyrinex.Expertis.Business.Bodega.BdgFincaHistorico', 'Expertis.Business.Bodega', NULL, '{IDFinca,FechaMedicion}', '{IDVariedad,IDMarco,SuperficieViñedo,NCepas,Clones}');
SELECT standin.seed_entity('BdgFincaFoto', 'tbBdgFincaFoto', 'Cyrinex.Expertis.Business.Bodega.BdgFincaFoto', 'Expertis.Business.Bodega', 'DescFoto', '{IDFoto,IDFinca}', '{DescFoto}');
SELECT standin.seed_entity('BdgFincaClonVariedad', 'tbBdgFincaClonVariedad', 'Cyrinex.Expertis.Business.Bodega.BdgFincaClonVariedad', 'Expertis.Business.Bodega', NULL, '{IDFinca,IDClonVariedad}', '{Superficie,Porcentaje}');
SELECT standin.seed_entity('BdgFincaMunicipio', 'tbBdgFincaMunicipio', 'Cyrinex.Expertis.Business.Bodega.BdgFincaMunicipio', 'Expertis.Business.Bodega', NULL, '{IDFinca,IDMunicipio}', '{Superficie,Porcentaje}');
SELECT standin.seed_entity('BdgFincaProveedor', 'tbBdgFincaProveedor', 'Cyrinex.Expertis.Business.Bodega.BdgFincaProveedor', 'Expertis.Business.Bodega', NULL, '{IDFinca,IDProveedor}', '{Porcentaje}');
SELECT standin.seed_entity('BdgFincaCatastro', 'tbBdgFincaCatastro', 'Cyrinex.Expertis.Business.Bodega.BdgFincaCatastro', 'Expertis.Business.Bodega', NULL, '{IDFincaCatastro}', '{IDFinca,Poligono,Parcela}');
SELECT standin.seed_entity('BdgFincaInversion', 'tbBdgFincaInversion', 'Cyrinex.Expertis.Business.Bodega.BdgFincaInversion', 'Expertis.Business.Bodega', NULL, '{IDFincaInversion}', '{IDFinca,Fecha,Importe}');
SELECT standin.seed_entity('BdgFincaSigpac', 'tbBdgFincaSigpac', 'Cyrinex.Expertis.Business.Bodega.BdgFincaSigpac', 'Expertis.Business.Bodega', NULL, '{IDFincaSigPac}', '{IDFinca,Porcentaje}');
SELECT standin.seed_entity('BdgFincaPedregosidad', 'tbBdgFincaPedregosidad', 'Cyrinex.Expertis.Business.Bodega.BdgFincaPedregosidad', 'Expertis.Business.Bodega', 'DescPedregosidad', '{IDPedregosidad}', '{DescPedregosidad}');
SELECT standin.seed_entity('BdgFincaRelieve', 'tbBdgFincaRelieve', 'Cyrinex.Expertis.Business.Bodega.BdgFincaRelieve', 'Expertis.Business.Bodega', 'DescRelieve', '{IDRelieve}', '{DescRelieve}');
SELECT standin.seed_entity('BdgFincaPortaInjerto', 'tbBdgFincaPortaInjerto', 'Cyrinex.Expertis.Business.Bodega.BdgFincaPortaInjerto', 'Expertis.Business.Bodega', 'DescPortaInjerto', '{IDPortaInjerto}', '{DescPortaInjerto}');
SELECT standin.seed_entity('BdgFincaPoda', 'tbBdgFincaPoda', 'Cyrinex.Expertis.Business.Bodega.BdgFincaPoda', 'Expertis.Business.Bodega', 'DescPoda', '{IDPoda}', '{DescPoda}');
SELECT standin.seed_entity('BdgFincaOrientacion', 'tbBdgFincaOrientacion', 'Cyrinex.Expertis.Business.Bodega.BdgFincaOrientacion', 'Expertis.Business.Bodega', 'DescOrientacion', '{IDOrientacion}', '{DescOrientacion}');
SELECT standin.seed_entity('BdgFincaExposicion', 'tbBdgFincaExposicion', 'Cyrinex.Expertis.Business.Bodega.BdgFincaExposicion', 'Expertis.Business.Bodega', 'DescExposicion', '{IDExposicion}', '{DescExposicion}');
SELECT standin.seed_program('Bodega', 'Campo', 'MNTOFINCA', 'Fincas', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgFinca');
