-- 064 Bodega: its entities (Expertis.Business.Bodega) that no screen part seeds.
SELECT standin.seed_entity('BdgAnada', 'tbBdgMaestroAnada', 'Cyrinex.Expertis.Business.Bodega.BdgAnada', 'Expertis.Business.Bodega', 'DescAnada', '{IDAnada}', '{DescAnada}');
SELECT standin.seed_entity('BdgEntradaVinoAnada', 'tbBdgEntradaVinoAnada', 'Cyrinex.Expertis.Business.Bodega.BdgEntradaVinoAnada', 'Expertis.Business.Bodega', NULL, '{NEntrada,IDAnada}', '{Porcentaje,Cantidad}');
