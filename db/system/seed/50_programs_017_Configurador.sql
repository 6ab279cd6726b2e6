-- 017 Configurador: the product configurator's screens (Producción > Configurador) and the entities
-- of business 140 they read and write.
SELECT standin.seed_entity('CfgMaestroFamiliaConfiguracion', 'tbCfgMaestroFamiliaConfiguracion', 'Cyrinex.Expertis.Business.Configurador.CfgMaestroFamiliaConfiguracion', 'Expertis.Business.Configurador', 'DescFamiliaConfiguracion', '{IDFamiliaConfiguracion}', '{DescFamiliaConfiguracion}');
SELECT standin.seed_entity('CfgFamiliaCaractConfig', 'tbCfgFamiliaCaractConfig', 'Cyrinex.Expertis.Business.Configurador.CfgFamiliaCaractConfig', 'Expertis.Business.Configurador', NULL, '{IDFamiliaConfiguracion,IDCaracteristica}', '{IDCaracteristica}');
SELECT standin.seed_entity('CfgFamiliaCaracteristicaValor', 'tbCfgFamiliaCaracteristicaValor', 'Cyrinex.Expertis.Business.Configurador.CfgFamiliaCaracteristicaValor', 'Expertis.Business.Configurador', 'DescValor', '{IDFamiliaConfiguracion,IDCaracteristica,IDValor}', '{DescValor}');
SELECT standin.seed_entity('CfgEstructuraCondicion', 'tbCfgEstructuraCondicion', 'Cyrinex.Expertis.Business.Configurador.CfgEstructuraCondicion', 'Expertis.Business.Configurador', NULL, '{IDEstructuraCond}', '{FormulaCondicion}');
SELECT standin.seed_entity('CfgEstructuraAccion', 'tbCfgEstructuraAccion', 'Cyrinex.Expertis.Business.Configurador.CfgEstructuraAccion', 'Expertis.Business.Configurador', NULL, '{IDEstructuraAccion}', '{Valor}');
SELECT standin.seed_entity('CfgEstructuraCaracteristica', 'tbCfgEstructuraCaracteristica', 'Cyrinex.Expertis.Business.Configurador.CfgEstructuraCaracteristica', 'Expertis.Business.Configurador', NULL, '{IDEstrCaracteristica}', '{IDCaracteristica}');
SELECT standin.seed_entity('CfgRutaCondicion', 'tbCfgRutaCondicion', 'Cyrinex.Expertis.Business.Configurador.CfgRutaCondicion', 'Expertis.Business.Configurador', NULL, '{IDRutaCondicion}', '{FormulaCondicion}');
SELECT standin.seed_entity('CfgRutaAccion', 'tbCfgRutaAccion', 'Cyrinex.Expertis.Business.Configurador.CfgRutaAccion', 'Expertis.Business.Configurador', NULL, '{IDRutaAccion}', '{Valor}');
SELECT standin.seed_entity('CfgRutaCaracteristica', 'tbCfgRutaCaracteristica', 'Cyrinex.Expertis.Business.Configurador.CfgRutaCaracteristica', 'Expertis.Business.Configurador', NULL, '{IDRutaCaracteristica}', '{IDCaracteristica}');
SELECT standin.seed_entity('cfgEvaluadorCabecera', 'tbcfgEvaluadorCabecera', 'Cyrinex.Expertis.Business.Configurador.cfgEvaluadorCabecera', 'Expertis.Business.Configurador', 'NEvaluador', '{IDEvaluador}', '{NEvaluador}');
SELECT standin.seed_entity('CfgEvaluadorCaracteristica', 'tbCfgEvaluadorCaracteristica', 'Cyrinex.Expertis.Business.Configurador.CfgEvaluadorCaracteristica', 'Expertis.Business.Configurador', NULL, '{IDEvaluadorCaracteristica}', '{IDCaracteristica}');
SELECT standin.seed_entity('CfgEvaluadorCondicion', 'tbCfgEvaluadorCondicion', 'Cyrinex.Expertis.Business.Configurador.CfgEvaluadorCondicion', 'Expertis.Business.Configurador', NULL, '{IDEvaluadorCondicion}', '{Valor}');
SELECT standin.seed_entity('CfgEvaluadorAccion', 'tbCfgEvaluadorAccion', 'Cyrinex.Expertis.Business.Configurador.CfgEvaluadorAccion', 'Expertis.Business.Configurador', NULL, '{IDEvaluadorAccion}', '{Valor}');
-- An item's configured characteristics (read by ANRTICULOCONFIG's "Importacion"), the prices of its
-- characteristics' ranges and values (the evaluator's price) and the lines of the formulas' tables.
SELECT standin.seed_entity('CfgArticuloCaractConfg', 'tbCfgArticuloCaractConfg', 'Cyrinex.Expertis.Business.Configurador.CfgArticuloCaractConfg', 'Expertis.Business.Configurador', NULL, '{IDArticulo,IDCaracteristica}', '{ValorPredeterminado}');
SELECT standin.seed_entity('CfgArticuloCaractContinua', 'tbCfgArticuloCaractContinua', 'Cyrinex.Expertis.Business.Configurador.CfgArticuloCaractContinua', 'Expertis.Business.Configurador', NULL, '{IDArtCrtContinua}', '{IDArticulo,IDCaracteristica}');
SELECT standin.seed_entity('CfgArticuloCaractDiscreta', 'tbCfgArticuloCaractDiscreta', 'Cyrinex.Expertis.Business.Configurador.CfgArticuloCaractDiscreta', 'Expertis.Business.Configurador', 'DescValor', '{IDArticulo,IDCaracteristica,IDValor}', '{DescValor}');
SELECT standin.seed_entity('CfgTablaLinea', 'tbCfgTablaLinea', 'Cyrinex.Expertis.Business.Configurador.CfgTablaLinea', 'Expertis.Business.Configurador', NULL, '{IDTablaLinea}', '{IDTabla,IDCaracteristica,Valor}');

SELECT standin.seed_program('Producción', 'Configurador', 'FORMULAS', 'Fórmulas', 'Expertis.Application.ERP.Configurador', 'Cyrinex.Expertis.Application.ERP.Configurador.MntoFormula');
SELECT standin.seed_program('Producción', 'Configurador', 'CFGCARACT', 'Características del Configurador', 'Expertis.Application.ERP.Configurador', 'Cyrinex.Expertis.Application.ERP.Configurador.MntoCaracteristicaConfig');
SELECT standin.seed_program('Producción', 'Configurador', 'CFGFAMILIA', 'Familias de Configuración', 'Expertis.Application.ERP.Configurador', 'Cyrinex.Expertis.Application.ERP.Configurador.MntoFamiliaConfig');
SELECT standin.seed_program('Producción', 'Configurador', 'ANRTICULOCONFIG', 'Estructura Configurable', 'Expertis.Application.ERP.Configurador', 'Cyrinex.Expertis.Application.ERP.Configurador.MntoEstructuraConfig');
SELECT standin.seed_program('Producción', 'Configurador', 'CFGRUTA', 'Ruta Configurable', 'Expertis.Application.ERP.Configurador', 'Cyrinex.Expertis.Application.ERP.Configurador.MntoRutaConfig');
SELECT standin.seed_program('Producción', 'Configurador', 'EVALUADOR', 'Evaluador', 'Expertis.Application.ERP.Configurador', 'Cyrinex.Expertis.Application.ERP.Configurador.MntoEvaluador');
