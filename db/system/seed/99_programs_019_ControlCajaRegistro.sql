-- 019 ControlCaja: the items' families the till's control (CIControlCaja, AdvFamiliaArticulo) picks.
SELECT standin.seed_entity('FamiliaArticulo', 'vCtlCIControlCajaFamiliaArticulo', 'Cyrinex.Expertis.Business.Negocio.Familia', 'Expertis.Business.Negocio', 'DescFamilia', '{IDFamiliaArticulo}', '{DescFamilia,IDTipo}');
