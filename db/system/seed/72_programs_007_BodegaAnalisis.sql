-- 007 BodegaCampo: the analyses' calendar under Bodega > Campo (BDGAN, the alias the analyses' results open by "Ver Análisis").
SELECT standin.seed_program('Bodega', 'Campo', 'BDGAN', 'Análisis de Fincas y Observatorios', 'Expertis.Application.ERP.BodegaCampo', 'Cyrinex.Expertis.Application.ERP.BodegaCampo.BdgAnalisis');
