-- 039 InvPermanente: the permanent inventory's posting screens (purchase and sales delivery notes,
-- stock movements, work in progress), under Stocks > Inventario Permanente.
SELECT standin.seed_entity('TipoMovimiento', 'tbMaestroTipoMovimiento', 'Cyrinex.Expertis.Business.Negocio.TipoMovimiento',
                           'Expertis.Business.Negocio', 'DescTipoMovimiento', '{IDTipoMovimiento}', '{CodTipoMovimiento,DescTipoMovimiento}');
-- The stock movements screen's grid names the movement history 'Stock' (077 HistoricoMovimiento).
SELECT standin.seed_entity('Stock', 'tbHistoricoMovimiento', 'Cyrinex.Expertis.Business.Negocio.HistoricoMovimiento',
                           'Expertis.Business.Negocio', NULL, '{IDLineaMovimiento}', '{IDArticulo,IDAlmacen,FechaDocumento,Cantidad}');
SELECT standin.seed_program('Stocks', 'Inventario Permanente', 'CICONTAAC', 'Contabilización de Albaranes de Compra',
                            'Expertis.Application.ERP.InvPermanente', 'Cyrinex.Expertis.Application.ERP.InvPermanente.CIContaAC');
SELECT standin.seed_program('Stocks', 'Inventario Permanente', 'CICONTAAV', 'Contabilización de Albaranes de Venta',
                            'Expertis.Application.ERP.InvPermanente', 'Cyrinex.Expertis.Application.ERP.InvPermanente.CIContaAV');
SELECT standin.seed_program('Stocks', 'Inventario Permanente', 'CICONTAMOVTOS', 'Contabilización de Movimientos de Stock',
                            'Expertis.Application.ERP.InvPermanente', 'Cyrinex.Expertis.Application.ERP.InvPermanente.CIContaMovtos');
SELECT standin.seed_program('Stocks', 'Inventario Permanente', 'CICONTAOFCONTROL', 'Contabilización de Producto en Curso',
                            'Expertis.Application.ERP.InvPermanente', 'Cyrinex.Expertis.Application.ERP.InvPermanente.CIContaOFControl');
-- The posting-state filter and the states its grids show (EnumData).
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enumContabilizadoTodos', 'Todos', -1), ('enumContabilizadoTodos', 'NoContabilizado', 0),
       ('enumContabilizadoTodos', 'Contabilizado', 1), ('enumContabilizadoTodos', 'PrimeraContabilizacion', 2),
       ('enumContabilizadoTodos', 'Multiple', 3), ('enumContabilizadoTodos', 'ParcialmenteContabilizado', 4),
       ('enumContabilizado', 'NoContabilizado', 0), ('enumContabilizado', 'Contabilizado', 1),
       ('enumContabilizado', 'ContabilizadoTributario', 2), ('enumContabilizado', 'Todas', 3),
       ('enumaclEstadoFactura', 'aclNoFacturado', 0), ('enumaclEstadoFactura', 'aclParcFacturado', 1),
       ('enumaclEstadoFactura', 'aclFacturado', 2), ('enumaclEstadoFactura', 'FacturadoVarios', 3),
       ('enumaclEstadoStock', 'aclNoActualizado', 0), ('enumaclEstadoStock', 'aclActualizado', 1),
       ('enumaclEstadoStock', 'aclSinGestion', 2), ('enumaclEstadoStock', 'Anulado', 3),
       ('enumavlEstadoFactura', 'avlNoFacturado', 0), ('enumavlEstadoFactura', 'avlParcFacturado', 1),
       ('enumavlEstadoFactura', 'avlFacturado', 2),
       ('enumavlEstadoStock', 'avlNoActualizado', 0), ('enumavlEstadoStock', 'avlActualizado', 1),
       ('enumavlEstadoStock', 'avlSinGestion', 2)
ON CONFLICT DO NOTHING;
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
SELECT e.nombenum, e.nombmiembro, 'a0000000-0000-0000-0000-000000000001', t.texto
  FROM (VALUES ('enumContabilizadoTodos', 'Todos', 'Todos'), ('enumContabilizadoTodos', 'NoContabilizado', 'No Contabilizado'),
               ('enumContabilizadoTodos', 'Contabilizado', 'Contabilizado'),
               ('enumContabilizadoTodos', 'PrimeraContabilizacion', 'Contabilizado Tributario'),
               ('enumContabilizadoTodos', 'Multiple', 'Contabilizado en Ambas'),
               ('enumContabilizadoTodos', 'ParcialmenteContabilizado', 'Parcialmente Contabilizado'),
               ('enumContabilizado', 'NoContabilizado', 'No Contabilizado'), ('enumContabilizado', 'Contabilizado', 'Contabilizado'),
               ('enumContabilizado', 'ContabilizadoTributario', 'Contabilizado Tributario'), ('enumContabilizado', 'Todas', 'Contabilizado en Ambas'),
               ('enumaclEstadoFactura', 'aclNoFacturado', 'No Facturado'), ('enumaclEstadoFactura', 'aclParcFacturado', 'Parcialmente Facturado'),
               ('enumaclEstadoFactura', 'aclFacturado', 'Facturado'), ('enumaclEstadoFactura', 'FacturadoVarios', 'Facturado en Varias'),
               ('enumaclEstadoStock', 'aclNoActualizado', 'No Actualizado'), ('enumaclEstadoStock', 'aclActualizado', 'Recibido'),
               ('enumaclEstadoStock', 'aclSinGestion', 'Sin Gestión'), ('enumaclEstadoStock', 'Anulado', 'Anulado'),
               ('enumavlEstadoFactura', 'avlNoFacturado', 'Pendiente'), ('enumavlEstadoFactura', 'avlParcFacturado', 'Parcialmente Facturado'),
               ('enumavlEstadoFactura', 'avlFacturado', 'Facturado'),
               ('enumavlEstadoStock', 'avlNoActualizado', 'Pendiente'), ('enumavlEstadoStock', 'avlActualizado', 'Entregado'),
               ('enumavlEstadoStock', 'avlSinGestion', 'Sin Gestión')) AS t (nombenum, nombmiembro, texto)
  JOIN xenumerate e ON e.nombenum = t.nombenum AND e.nombmiembro = t.nombmiembro
ON CONFLICT DO NOTHING;
