-- 064 Bodega: the labour of a wine (041 MntoPartesTrabajo's winery tab).
SELECT standin.seed_entity('BdgVinoMOD', 'tbBdgVinoMOD', 'Cyrinex.Expertis.Business.Bodega.BdgVinoMOD', 'Expertis.Business.Bodega', NULL, '{IDVinoMOD}', '{NOperacion,IDOperario,Fecha}');
