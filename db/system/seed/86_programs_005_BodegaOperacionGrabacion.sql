-- 005/064 cellar operations' save (OPB): the planned operations' entity (the BdgOperacionPlan screen
-- saves through it) is 077's BdgOperacionPlan, which numbers them and changes their state.
SELECT standin.seed_entity('BdgOperacionPlan', 'tbBdgOperacionPlan', 'Cyrinex.Expertis.Business.Negocio.BdgOperacionPlan', 'Expertis.Business.Negocio', NULL, '{NOperacionPlan}', '{IDTipoOperacion,Fecha,Estado}');
-- The wines' structure, which an operation's save writes for the wines it makes.
SELECT standin.seed_entity('BdgVinoEstructura', 'tbBdgVinoEstructura', 'Cyrinex.Expertis.Business.Bodega.BdgVinoEstructura', 'Expertis.Business.Bodega', NULL, '{IDVino,IDVinoComponente}', '{Cantidad}');
