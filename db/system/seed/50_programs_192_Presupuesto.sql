-- 192 Presupuesto: the cost budgets and simulations of an article (one screen, two programs: the
-- simulations are the records without NPresupuesto), under Ventas > Presupuestos de Coste.
SELECT standin.seed_entity('PresupuestoCosteMaterial', 'tbPresupuestoCosteMaterial', 'Cyrinex.Expertis.Business.Negocio.PresupuestoCosteMaterial',
                           'Expertis.Business.Negocio', 'DescComponente', '{IDLineaMaterial}', '{IDPresupuesto,IDComponente,Cantidad}');
SELECT standin.seed_program('Ventas', 'Presupuestos de Coste', 'CSTDSIMU', 'Simulaciones de Coste', 'Expertis.Application.ERP.Presupuesto',
                            'Cyrinex.Expertis.Application.ERP.Presupuesto.PresupuestoSimulacion');
SELECT standin.seed_program('Ventas', 'Presupuestos de Coste', 'CSTDPRESUP', 'Presupuestos de Coste', 'Expertis.Application.ERP.Presupuesto',
                            'Cyrinex.Expertis.Application.ERP.Presupuesto.PresupuestoSimulacion');
-- The kinds of a new budget (simulation at real cost, estimate at theoretical cost), the states of
-- an estimate and the kinds of sundry cost.
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enumpceTipoCoste', 'cReal', 0), ('enumpceTipoCoste', 'cTeórico', 1),
       ('enumpceEstado', 'pcePresupuestado', 0), ('enumpceEstado', 'pceAceptado', 1), ('enumpceEstado', 'pceRechazado', 2),
       ('enumCosteVarios', 'Importe', 0), ('enumCosteVarios', 'PorcImporte', 1), ('enumCosteVarios', 'PorcTotalOpe', 2),
       ('enumCosteVarios', 'PorcTotalSub', 3), ('enumCosteVarios', 'PorcTotal', 4), ('enumCosteVarios', 'CosteStdPorcTotal', 5)
ON CONFLICT DO NOTHING;
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
SELECT t.nombenum, t.nombmiembro, 'a0000000-0000-0000-0000-000000000001', t.texto
  FROM (VALUES ('enumpceTipoCoste', 'cReal', 'Simulación'), ('enumpceTipoCoste', 'cTeórico', 'Presupuesto'),
               ('enumpceEstado', 'pcePresupuestado', 'Presupuestado'), ('enumpceEstado', 'pceAceptado', 'Aceptado'),
               ('enumpceEstado', 'pceRechazado', 'Rechazado'))
       AS t (nombenum, nombmiembro, texto)
ON CONFLICT DO NOTHING;
