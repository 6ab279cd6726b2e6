-- 049 PlanificadorRecursos: the resource planner and the workers' calendar viewer under Producción > Planificación.
SELECT standin.seed_entity('OperarioPlan', 'tbOperarioPlan', 'Cyrinex.Expertis.Business.PlanificadorRecursos.OperarioPlan', 'Expertis.Business.PlanificadorRecursos', NULL, '{IDOperarioPlan}', '{IDOperario,Fecha,Horas}');
SELECT standin.seed_program('Producción', 'Planificación', 'PLANRECURSOS', 'Planificador de Recursos', 'Expertis.Application.ERP.PlanificadorRecursos', 'Cyrinex.Expertis.Application.ERP.PlanificadorRecursos.Planificador');
SELECT standin.seed_program('Producción', 'Planificación', 'VISORCALOPE', 'Calendario de Operarios', 'Expertis.Application.ERP.PlanificadorRecursos', 'Cyrinex.Expertis.Application.ERP.PlanificadorRecursos.VisorCalendarioOperario');
