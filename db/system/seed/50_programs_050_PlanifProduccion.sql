-- 050 PlanifProduccion: the production planning screens (Producción > Planificación) and the
-- entities of the forecasts and the orders to create.
SELECT standin.seed_entity('PrevisionCabecera', 'tbPrevisionCabecera', 'Cyrinex.Expertis.Business.Negocio.PrevisionCabecera', 'Expertis.Business.Negocio', 'DescPrevision', '{IDPrevision}', '{DescPrevision}');
SELECT standin.seed_entity('PrevisionLinea', 'tbPrevisionLinea', 'Cyrinex.Expertis.Business.Negocio.PrevisionLinea', 'Expertis.Business.Negocio', NULL, '{IDLineaPrevision}', '{IDPrevision,IDArticulo,QPrevista,FechaPrevision}');
SELECT standin.seed_entity('MRPAjustesValores', 'tbMRPAjustesValores', 'Cyrinex.Expertis.Business.Planificacion.MRPAjustesValores', 'Expertis.Business.Planificacion', NULL, '{IDAjuste}', '{IDArticulo,QAFabricar}');

SELECT standin.seed_program('Producción', 'Planificación', 'PLANIFPROD', 'Planificación de Producción', 'Expertis.Application.ERP.PlanifProduccion', 'Cyrinex.Expertis.Application.ERP.PlanifProduccion.CIPlanifProduccion');
SELECT standin.seed_program('Producción', 'Planificación', 'CIORDACRE', 'Órdenes a Crear', 'Expertis.Application.ERP.PlanifProduccion', 'Cyrinex.Expertis.Application.ERP.PlanifProduccion.CIOrdenesACrear');
SELECT standin.seed_program('Producción', 'Planificación', 'GRAFCAP', 'Carga de Capacidad', 'Expertis.Application.ERP.PlanifProduccion', 'Cyrinex.Expertis.Application.ERP.PlanifProduccion.CargaCapacidad');
SELECT standin.seed_program('Producción', 'Planificación', 'CIRESSITC', 'Resumen de Situación de Centros', 'Expertis.Application.ERP.PlanifProduccion', 'Cyrinex.Expertis.Application.ERP.PlanifProduccion.CIResumenPlan');
SELECT standin.seed_program('Producción', 'Planificación', 'CIAJUMRPPROD', 'Ajustar Origen de Planificación', 'Expertis.Application.ERP.PlanifProduccion', 'Cyrinex.Expertis.Application.ERP.PlanifProduccion.CIAjustesOrigenesPlanif');
-- The origins' adjustment is opened by the planning with the plan lines it adjusts; it stays a
-- program, out of sight in the menu.
UPDATE xmenuitemprogram SET hide = true WHERE programid = md5('xprogram:CIAJUMRPPROD')::uuid;
