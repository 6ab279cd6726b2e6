-- 048 PlanifCompra: the purchase planning (its needs one by one or grouped, and its launch), the
-- generation of requests, programmes and orders from its proposals, the reorder point and the
-- manufacturing orders it proposes, under Compras > Planificación.
SELECT standin.seed_program('Compras', 'Planificación', 'PLANIFCOMP', 'Planificación de Compras', 'Expertis.Application.ERP.PlanifCompra',
                            'Cyrinex.Expertis.Application.ERP.PlanifCompra.CIPlanifCompra');
SELECT standin.seed_program('Compras', 'Planificación', 'MPLCOMPRA', 'Generación de Compras', 'Expertis.Application.ERP.PlanifCompra',
                            'Cyrinex.Expertis.Application.ERP.PlanifCompra.CIGenerarCompra');
SELECT standin.seed_program('Compras', 'Planificación', 'PLAPUNTOP', 'Punto de Pedido', 'Expertis.Application.ERP.PlanifCompra',
                            'Cyrinex.Expertis.Application.ERP.PlanifCompra.CIPuntoPedido');
SELECT standin.seed_program('Compras', 'Planificación', 'MPLOF', 'Órdenes a Crear', 'Expertis.Application.ERP.PlanifCompra',
                            'Cyrinex.Expertis.Application.ERP.PlanifCompra.CIOrdenesACrear');

-- The origins of the planning's needs (097 enumTipoOrigenPlanif) and bought/made (enumaFabricadoComprado).
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enumTipoOrigenPlanif', 'Ordenes', 0), ('enumTipoOrigenPlanif', 'ComprasenCurso', 1),
       ('enumTipoOrigenPlanif', 'ProgramasCompras', 2), ('enumTipoOrigenPlanif', 'Pedidos', 3),
       ('enumTipoOrigenPlanif', 'Almacen', 4), ('enumTipoOrigenPlanif', 'Previsiones', 5),
       ('enumTipoOrigenPlanif', 'Programas', 6), ('enumTipoOrigenPlanif', 'SolicitudCompra', 7),
       ('enumTipoOrigenPlanif', 'Obras', 8), ('enumTipoOrigenPlanif', 'Mnto', 9),
       ('enumTipoOrigenPlanif', 'ExpOrdenes', 10), ('enumTipoOrigenPlanif', 'ExpPedidos', 11),
       ('enumTipoOrigenPlanif', 'ExpPrevisiones', 12), ('enumTipoOrigenPlanif', 'ExpProgramas', 13),
       ('enumTipoOrigenPlanif', 'ExpObras', 14), ('enumTipoOrigenPlanif', 'ExpMnto', 15),
       ('enumTipoOrigenPlanif', 'PuntoPedido', 16), ('enumTipoOrigenPlanif', 'ExpAlmacen', 17),
       ('enumTipoOrigenPlanif', 'SolicitudTransferencia', 18), ('enumTipoOrigenPlanif', 'ExpSolicitudTransferencia', 19),
       ('enumaFabricadoComprado', 'aFabricados', 0), ('enumaFabricadoComprado', 'aComprado', 1), ('enumaFabricadoComprado', 'aTodos', 2)
ON CONFLICT DO NOTHING;
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
SELECT e.nombenum, e.nombmiembro, 'a0000000-0000-0000-0000-000000000001', t.texto
  FROM (VALUES ('enumTipoOrigenPlanif', 'Ordenes', 'Órdenes de fabricación'), ('enumTipoOrigenPlanif', 'ComprasenCurso', 'Compras en curso'),
               ('enumTipoOrigenPlanif', 'ProgramasCompras', 'Programas de compra'), ('enumTipoOrigenPlanif', 'Pedidos', 'Pedidos de venta'),
               ('enumTipoOrigenPlanif', 'Previsiones', 'Previsiones'), ('enumTipoOrigenPlanif', 'Programas', 'Programas de venta'),
               ('enumTipoOrigenPlanif', 'SolicitudCompra', 'Solicitudes de compra'), ('enumTipoOrigenPlanif', 'PuntoPedido', 'Punto de pedido'),
               ('enumaFabricadoComprado', 'aFabricados', 'Fabricados'), ('enumaFabricadoComprado', 'aComprado', 'Comprados'),
               ('enumaFabricadoComprado', 'aTodos', 'Todos'))
       AS t (nombenum, nombmiembro, texto)
  JOIN xenumerate e ON e.nombenum = t.nombenum AND e.nombmiembro = t.nombmiembro
ON CONFLICT DO NOTHING;
