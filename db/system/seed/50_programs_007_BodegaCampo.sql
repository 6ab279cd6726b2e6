-- 007 BodegaCampo: its entities (Expertis.Business.Bodega) that the part's screens name.
SELECT standin.seed_entity('BdgTipoObservatorio', 'tbBdgMaestroTipoObservatorio', 'Cyrinex.Expertis.Business.BodegaCuadernoCampo.BdgTipoObservatorio', 'Expertis.Business.Bodega', 'DescTipoObservatorio', '{IDTipoObservatorio}', '{DescTipoObservatorio}');
SELECT standin.seed_entity('BdgObservatorio', 'tbBdgObservatorio', 'Cyrinex.Expertis.Business.BodegaCuadernoCampo.BdgObservatorio', 'Expertis.Business.Bodega', 'DescObservatorio', '{IDObservatorio}', '{DescObservatorio}');
SELECT standin.seed_entity('BdgObservatorioFinca', 'tbBdgObservatorioFinca', 'Cyrinex.Expertis.Business.BodegaCuadernoCampo.BdgObservatorioFinca', 'Expertis.Business.Bodega', NULL, '{IDObservatorio,IDFinca}', '{}');
-- 007 BodegaCampo: its screens under Bodega > Campo.
SELECT standin.seed_program('Bodega', 'Campo', 'BDGTIPOOBSERV', 'Tipos de Observatorio', 'Expertis.Application.ERP.BodegaCampo', 'Cyrinex.Expertis.Application.ERP.BodegaCampo.BdgMntoTipoObservatorio');
SELECT standin.seed_program('Bodega', 'Campo', 'BDGOBSERV', 'Observatorios', 'Expertis.Application.ERP.BodegaCampo', 'Cyrinex.Expertis.Application.ERP.BodegaCampo.BdgMntoObservatorio');
SELECT standin.seed_entity('BdgAnalisisCabecera', 'tbBdgAnalisisCabecera', 'Cyrinex.Expertis.Business.Bodega.BdgAnalisisCabecera', 'Expertis.Business.Bodega', 'NAnalisisCabecera', '{IDAnalisisCabecera}', '{NAnalisisCabecera}');
SELECT standin.seed_entity('BdgAnalisisLineaValor', 'tbBdgAnalisisLineaValor', 'Cyrinex.Expertis.Business.Bodega.BdgAnalisisLineaValor', 'Expertis.Business.Bodega', NULL, '{IDAnalisisCabecera,IDVariable}', '{}');
SELECT standin.seed_program('Bodega', 'Campo', 'BDGCIRESULTANALISIS', 'Resultados de Análisis de Fincas y Observatorios', 'Expertis.Application.ERP.BodegaCampo', 'Cyrinex.Expertis.Application.ERP.BodegaCampo.BdgCIResultAnalisis');
SELECT standin.seed_program('Bodega', 'Campo', 'BDGCIRESULTANALISISDET', 'Resultados de Análisis Detallados', 'Expertis.Application.ERP.BodegaCampo', 'Cyrinex.Expertis.Application.ERP.BodegaCampo.BdgCIResultAnalisisDetallada');
