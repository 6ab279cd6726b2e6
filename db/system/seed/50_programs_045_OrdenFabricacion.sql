-- 045 OrdenFabricacion: the work order screens under Producción > Órdenes de fabricación (the alias
-- each is opened by from the others where the code names one), and the enumerations they list: a
-- work order's origins, its operations' quality analysis state, the structure control's movement
-- kinds and the later states of a work order (081's names).
SELECT standin.seed_entity('BdgOperacion', 'tbBdgOperacion', 'Cyrinex.Expertis.Business.Bodega.BdgOperacion', 'Expertis.Business.Bodega', 'DescOperacion', '{NOperacion}', '{IDOrden,Fecha}');
SELECT standin.seed_program('Producción', 'Órdenes de fabricación', 'MORDFABR', 'Órdenes de Fabricación', 'Expertis.Application.ERP.OrdenFabricacion', 'Cyrinex.Expertis.Application.ERP.OrdenFabricacion.MntoOrdenFabricacion');

SELECT standin.seed_program('Producción', 'Órdenes de fabricación', 'SITFABRICA', 'Situación de Fábrica', 'Expertis.Application.ERP.OrdenFabricacion', 'Cyrinex.Expertis.Application.ERP.OrdenFabricacion.CISituacionFabrica');
SELECT standin.seed_program('Producción', 'Órdenes de fabricación', 'CISITFABCEN', 'Situación de Fábrica por Centro', 'Expertis.Application.ERP.OrdenFabricacion', 'Cyrinex.Expertis.Application.ERP.OrdenFabricacion.CISituacionFabricaCentro');
SELECT standin.seed_program('Producción', 'Órdenes de fabricación', 'CIAVANCEOF', 'Avance de Órdenes', 'Expertis.Application.ERP.OrdenFabricacion', 'Cyrinex.Expertis.Application.ERP.OrdenFabricacion.MntoCIAvanceOrden');
SELECT standin.seed_program('Producción', 'Órdenes de fabricación', 'CIPEDFABRICA', 'Pedidos a Fábrica', 'Expertis.Application.ERP.OrdenFabricacion', 'Cyrinex.Expertis.Application.ERP.OrdenFabricacion.MntoCIPedidoAFabrica');
SELECT standin.seed_program('Producción', 'Órdenes de fabricación', 'CIPARTESTRAB', 'Partes de Trabajo', 'Expertis.Application.ERP.OrdenFabricacion', 'Cyrinex.Expertis.Application.ERP.OrdenFabricacion.MntoCIPartesTrabajo');
SELECT standin.seed_program('Producción', 'Órdenes de fabricación', 'CIPARTESRECH', 'Partes de Rechazo', 'Expertis.Application.ERP.OrdenFabricacion', 'Cyrinex.Expertis.Application.ERP.OrdenFabricacion.MntoCIPartesRechazo');
SELECT standin.seed_program('Producción', 'Órdenes de fabricación', 'CIPARTESDUD', 'Partes de Piezas Dudosas', 'Expertis.Application.ERP.OrdenFabricacion', 'Cyrinex.Expertis.Application.ERP.OrdenFabricacion.MntoCIPartesDudosas');
SELECT standin.seed_program('Producción', 'Órdenes de fabricación', 'CIOFESTLOT', 'Lotes de Componentes de O.F.', 'Expertis.Application.ERP.OrdenFabricacion', 'Cyrinex.Expertis.Application.ERP.OrdenFabricacion.CIOrdenEstructuraLotes');
SELECT standin.seed_program('Producción', 'Órdenes de fabricación', 'MCIERREOF', 'Cierre de Órdenes de Fabricación', 'Expertis.Application.ERP.OrdenFabricacion', 'Cyrinex.Expertis.Application.ERP.OrdenFabricacion.MntoCierreOF');
SELECT standin.seed_program('Producción', 'Órdenes de fabricación', 'CICOSTEREALOF', 'Coste Real de Órdenes', 'Expertis.Application.ERP.OrdenFabricacion', 'Cyrinex.Expertis.Application.ERP.OrdenFabricacion.CICosteRealOF');
SELECT standin.seed_program('Producción', 'Órdenes de fabricación', 'MOFCREAL', 'Coste Real de O.F.', 'Expertis.Application.ERP.OrdenFabricacion', 'Cyrinex.Expertis.Application.ERP.OrdenFabricacion.MntoCosteRealOF');
SELECT standin.seed_program('Producción', 'Órdenes de fabricación', 'MODIFICAOF', 'Modificación de Operaciones de O.F.', 'Expertis.Application.ERP.OrdenFabricacion', 'Cyrinex.Expertis.Application.ERP.OrdenFabricacion.MntoModificaOf');
SELECT standin.seed_program('Producción', 'Órdenes de fabricación', 'MODIFICAMA', 'Modificación de Materiales de O.F.', 'Expertis.Application.ERP.OrdenFabricacion', 'Cyrinex.Expertis.Application.ERP.OrdenFabricacion.MntoModificaMat');
SELECT standin.seed_program('Producción', 'Órdenes de fabricación', 'REIMPETIQOF', 'Reimpresión de Etiquetas de O.F.', 'Expertis.Application.ERP.OrdenFabricacion', 'Cyrinex.Expertis.Application.ERP.OrdenFabricacion.ReimpresionEtiqueta');
SELECT standin.seed_program('Producción', 'Órdenes de fabricación', 'CIINVCURSO', 'Inventario en Curso', 'Expertis.Application.ERP.OrdenFabricacion', 'Cyrinex.Expertis.Application.ERP.OrdenFabricacion.CIInventarioEnCurso');
SELECT standin.seed_program('Producción', 'Órdenes de fabricación', 'MVALEMAT', 'Vales de Material', 'Expertis.Application.ERP.OrdenFabricacion', 'Cyrinex.Expertis.Application.ERP.OrdenFabricacion.MntoValeMateriales');
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enumofoTipoOrigen', 'ofoPedidoVenta', 0), ('enumofoTipoOrigen', 'ofoStockPuntoPedido', 1),
       ('enumofoTipoOrigen', 'ofoExplosionOrden', 2), ('enumofoTipoOrigen', 'ofoPrevisionVenta', 3),
       ('enumofoTipoOrigen', 'ofoObra', 4), ('enumofoTipoOrigen', 'ofoMantenimiento', 5),
       ('enumofoTipoOrigen', 'ofoPrograma', 6), ('enumofoTipoOrigen', 'ofoSolicitudTransferencia', 7),
       ('enumanaEstado', 'NoAplica', 0), ('enumanaEstado', 'Pendiente', 1),
       ('enumanaEstado', 'Aceptado', 2), ('enumanaEstado', 'Rechazado', 3),
       ('enumofTipoControlEstructura', 'All', 0), ('enumofTipoControlEstructura', 'Movimientos', 1),
       ('enumofTipoControlEstructura', 'PendienteMovimentar', 2),
       ('enumofEstado', 'Pendiente', 6), ('enumofEstado', 'Suspendida', 9),
       ('enumofEstado', 'Fabricada', 10), ('enumofEstado', 'Cerrada', 12)
ON CONFLICT DO NOTHING;
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
SELECT e.nombenum, e.nombmiembro, 'a0000000-0000-0000-0000-000000000001', t.texto
  FROM (VALUES ('enumofoTipoOrigen', 'ofoPedidoVenta', 'Pedido de venta'), ('enumofoTipoOrigen', 'ofoStockPuntoPedido', 'Almacén'),
               ('enumofoTipoOrigen', 'ofoExplosionOrden', 'Orden de fabricación'), ('enumofoTipoOrigen', 'ofoPrevisionVenta', 'Previsión'),
               ('enumofoTipoOrigen', 'ofoObra', 'Obra'), ('enumofoTipoOrigen', 'ofoMantenimiento', 'Orden de trabajo'),
               ('enumofoTipoOrigen', 'ofoPrograma', 'Programa'), ('enumofoTipoOrigen', 'ofoSolicitudTransferencia', 'Solicitud de transferencia'),
               ('enumanaEstado', 'NoAplica', 'No aplica'), ('enumanaEstado', 'Pendiente', 'Pendiente'),
               ('enumanaEstado', 'Aceptado', 'Aceptado'), ('enumanaEstado', 'Rechazado', 'Rechazado'),
               ('enumofTipoControlEstructura', 'All', 'Todos'), ('enumofTipoControlEstructura', 'Movimientos', 'Con movimiento'),
               ('enumofTipoControlEstructura', 'PendienteMovimentar', 'Pendiente de movimentar'),
               ('enumofEstado', 'Pendiente', 'Pendiente'), ('enumofEstado', 'Suspendida', 'Suspendida'),
               ('enumofEstado', 'Fabricada', 'Fabricada'), ('enumofEstado', 'Cerrada', 'Cerrada')) AS t (nombenum, nombmiembro, texto)
  JOIN xenumerate e ON e.nombenum = t.nombenum AND e.nombmiembro = t.nombmiembro
ON CONFLICT DO NOTHING;
