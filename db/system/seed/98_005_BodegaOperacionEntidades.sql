-- 005 Bodega: the cellar operations' line entities (064, named in OPERACION_REAL and OPERACION_PREVISTA; the
-- headers BdgOperacion and BdgOperacionPlan and the wines' own lines are registered by their parts), and the
-- planned operations' states (BdgEstadoOperacionPlan) the operation screens and the planned operations'
-- query list.
SELECT standin.seed_entity('BdgOperacionVino', 'tbBdgOperacionVino', 'Cyrinex.Expertis.Business.Bodega.BdgOperacionVino', 'Expertis.Business.Bodega', NULL, '{IDLineaOperacionVino}', '{NOperacion,Destino,IDVino,IDDeposito}');
SELECT standin.seed_entity('BdgOperacionMaterial', 'tbBdgOperacionMaterial', 'Cyrinex.Expertis.Business.Bodega.BdgOperacionMaterial', 'Expertis.Business.Bodega', NULL, '{IDOperacionMaterial}', '{NOperacion,IDArticulo}');
SELECT standin.seed_entity('BdgOperacionMaterialLote', 'tbBdgOperacionMaterialLote', 'Cyrinex.Expertis.Business.Bodega.BdgOperacionMaterialLote', 'Expertis.Business.Bodega', NULL, '{IDOperacionMaterialLote}', '{IDOperacionMaterial,Lote}');
SELECT standin.seed_entity('BdgOperacionMOD', 'tbBdgOperacionMOD', 'Cyrinex.Expertis.Business.Bodega.BdgOperacionMOD', 'Expertis.Business.Bodega', NULL, '{IDOperacionMOD}', '{NOperacion,IDOperario}');
SELECT standin.seed_entity('BdgOperacionCentro', 'tbBdgOperacionCentro', 'Cyrinex.Expertis.Business.Bodega.BdgOperacionCentro', 'Expertis.Business.Bodega', NULL, '{IDOperacionCentro}', '{NOperacion,IDCentro}');
SELECT standin.seed_entity('BdgOperacionVarios', 'tbBdgOperacionVarios', 'Cyrinex.Expertis.Business.Bodega.BdgOperacionVarios', 'Expertis.Business.Bodega', NULL, '{IDOperacionVarios}', '{NOperacion,IDVarios}');
SELECT standin.seed_entity('BdgVinoVarios', 'tbBdgVinoVarios', 'Cyrinex.Expertis.Business.Bodega.BdgVinoVarios', 'Expertis.Business.Bodega', NULL, '{IDVinoVarios}', '{IDVino,NOperacion,IDVarios}');
SELECT standin.seed_entity('BdgVinoMaterialLote', 'tbBdgVinoMaterialLote', 'Cyrinex.Expertis.Business.Bodega.BdgVinoMaterialLote', 'Expertis.Business.Bodega', NULL, '{IDVinoMaterialLote}', '{IDVinoMaterial,Lote}');
SELECT standin.seed_entity('BdgOperacionVinoPlan', 'tbBdgOperacionVinoPlan', 'Cyrinex.Expertis.Business.Bodega.BdgOperacionVinoPlan', 'Expertis.Business.Bodega', NULL, '{IDLineaOperacionVinoPlan}', '{NOperacionPlan,Destino,IDDeposito}');
SELECT standin.seed_entity('BdgOperacionPlanMaterial', 'tbBdgOperacionPlanMaterial', 'Cyrinex.Expertis.Business.Bodega.BdgOperacionPlanMaterial', 'Expertis.Business.Bodega', NULL, '{IDOperacionPlanMaterial}', '{NOperacionPlan,IDArticulo}');
SELECT standin.seed_entity('BdgOperacionPlanMaterialLote', 'tbBdgOperacionPlanMaterialLote', 'Cyrinex.Expertis.Business.Bodega.BdgOperacionPlanMaterialLote', 'Expertis.Business.Bodega', NULL, '{IDOperacionPlanMaterialLote}', '{IDOperacionPlanMaterial,Lote}');
SELECT standin.seed_entity('BdgOperacionPlanMOD', 'tbBdgOperacionPlanMOD', 'Cyrinex.Expertis.Business.Bodega.BdgOperacionPlanMOD', 'Expertis.Business.Bodega', NULL, '{IDOperacionPlanMOD}', '{NOperacionPlan,IDOperario}');
SELECT standin.seed_entity('BdgOperacionPlanCentro', 'tbBdgOperacionPlanCentro', 'Cyrinex.Expertis.Business.Bodega.BdgOperacionPlanCentro', 'Expertis.Business.Bodega', NULL, '{IDOperacionPlanCentro}', '{NOperacionPlan,IDCentro}');
SELECT standin.seed_entity('BdgOperacionPlanVarios', 'tbBdgOperacionPlanVarios', 'Cyrinex.Expertis.Business.Bodega.BdgOperacionPlanVarios', 'Expertis.Business.Bodega', NULL, '{IDOperacionPlanVarios}', '{NOperacionPlan,IDVarios}');
SELECT standin.seed_entity('BdgOperacionVinoPlanMaterial', 'tbBdgOperacionVinoPlanMaterial', 'Cyrinex.Expertis.Business.Bodega.BdgOperacionVinoPlanMaterial', 'Expertis.Business.Bodega', NULL, '{IDOperacionVinoPlanMaterial}', '{IDLineaOperacionVinoPlan,IDArticulo}');
SELECT standin.seed_entity('BdgOperacionVinoPlanMaterialLote', 'tbBdgOperacionVinoPlanMaterialLote', 'Cyrinex.Expertis.Business.Bodega.BdgOperacionVinoPlanMaterialLote', 'Expertis.Business.Bodega', NULL, '{IDOperacionVinoPlanMaterialLote}', '{IDOperacionVinoPlanMaterial,Lote}');
SELECT standin.seed_entity('BdgOperacionVinoPlanMOD', 'tbBdgOperacionVinoPlanMOD', 'Cyrinex.Expertis.Business.Bodega.BdgOperacionVinoPlanMOD', 'Expertis.Business.Bodega', NULL, '{IDOperacionVinoPlanMOD}', '{IDLineaOperacionVinoPlan,IDOperario}');
SELECT standin.seed_entity('BdgOperacionVinoPlanCentro', 'tbBdgOperacionVinoPlanCentro', 'Cyrinex.Expertis.Business.Bodega.BdgOperacionVinoPlanCentro', 'Expertis.Business.Bodega', NULL, '{IDOperacionVinoPlanCentro}', '{IDLineaOperacionVinoPlan,IDCentro}');
SELECT standin.seed_entity('BdgOperacionVinoPlanVarios', 'tbBdgOperacionVinoPlanVarios', 'Cyrinex.Expertis.Business.Bodega.BdgOperacionVinoPlanVarios', 'Expertis.Business.Bodega', NULL, '{IDOperacionVinoPlanVarios}', '{IDLineaOperacionVinoPlan,IDVarios}');
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('BdgEstadoOperacionPlan', 'Planificado', 0), ('BdgEstadoOperacionPlan', 'CompletamentePlanificada', 1),
       ('BdgEstadoOperacionPlan', 'Confirmado', 2), ('BdgEstadoOperacionPlan', 'Anulada', 3)
ON CONFLICT DO NOTHING;
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
SELECT e.nombenum, e.nombmiembro, 'a0000000-0000-0000-0000-000000000001', t.texto
  FROM (VALUES ('BdgEstadoOperacionPlan', 'Planificado', 'Planificada'),
               ('BdgEstadoOperacionPlan', 'CompletamentePlanificada', 'Completamente planificada'),
               ('BdgEstadoOperacionPlan', 'Confirmado', 'Confirmada'),
               ('BdgEstadoOperacionPlan', 'Anulada', 'Anulada')) AS t (nombenum, nombmiembro, texto)
  JOIN xenumerate e ON e.nombenum = t.nombenum AND e.nombmiembro = t.nombmiembro
ON CONFLICT DO NOTHING;
