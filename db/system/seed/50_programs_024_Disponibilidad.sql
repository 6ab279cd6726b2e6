-- 024 Disponibilidad: the availability screens, under Stocks > Disponibilidad: the article's
-- availability (MntoDisponibilidad, also opened from the other screens' "Ver Disponibilidad" and from
-- orders), and the analyses per article, per article and warehouse, over pending sales and purchase
-- orders and over project materials to ship.
SELECT standin.seed_program('Stocks', 'Disponibilidad', 'DISP', 'Disponibilidad de Artículo', 'Expertis.Application.ERP.Disponibilidad',
                            'Cyrinex.Expertis.Application.ERP.Disponibilidad.MntoDisponibilidad');
SELECT standin.seed_program('Stocks', 'Disponibilidad', 'DISPART', 'Disponibilidad por Artículo', 'Expertis.Application.ERP.Disponibilidad',
                            'Cyrinex.Expertis.Application.ERP.Disponibilidad.DisponibilidadArticulo');
SELECT standin.seed_program('Stocks', 'Disponibilidad', 'DISPARTALM', 'Disponibilidad por Artículo y Almacén', 'Expertis.Application.ERP.Disponibilidad',
                            'Cyrinex.Expertis.Application.ERP.Disponibilidad.DisponibilidadArticuloAlmacen');
SELECT standin.seed_program('Stocks', 'Disponibilidad', 'DISPPV', 'Disponibilidad desde Pedidos de Venta', 'Expertis.Application.ERP.Disponibilidad',
                            'Cyrinex.Expertis.Application.ERP.Disponibilidad.DisponibilidadPedidoVenta');
SELECT standin.seed_program('Stocks', 'Disponibilidad', 'DISPPC', 'Disponibilidad desde Pedidos de Compra', 'Expertis.Application.ERP.Disponibilidad',
                            'Cyrinex.Expertis.Application.ERP.Disponibilidad.DisponibilidadPedidoCompra');
SELECT standin.seed_program('Stocks', 'Disponibilidad', 'DISPOBRA', 'Disponibilidad desde Expediciones de Obra', 'Expertis.Application.ERP.Disponibilidad',
                            'Cyrinex.Expertis.Application.ERP.Disponibilidad.DisponibilidadObra');

-- The serial numbers of an article in stock (MntoDisponibilidad's serial numbers tab names the
-- entity as ArticuloNserie).
SELECT standin.seed_entity('ArticuloNserie', 'tbArticuloNSerie', 'Cyrinex.Expertis.Business.Negocio.ArticuloNSerie',
                           'Expertis.Business.Negocio', NULL, '{IDArticulo,NSerie}', '{IDAlmacen}');

-- The states and priorities the availability screens list and show: sales and purchase order line
-- states, sales order priorities, production order states (MntoDisponibilidad's O.F. tabs).
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enumpvlEstado', 'pvlPedido', 0), ('enumpvlEstado', 'pvlParcServido', 1),
       ('enumpvlEstado', 'pvlServido', 2), ('enumpvlEstado', 'pvlCerrado', 3),
       ('enumpclEstado', 'pclpedido', 0), ('enumpclEstado', 'pclparcservido', 1),
       ('enumpclEstado', 'pclservido', 2), ('enumpclEstado', 'pclCerrado', 3),
       ('enumpvcPrioridad', 'pvcBaja', 0), ('enumpvcPrioridad', 'pvcMedia', 1), ('enumpvcPrioridad', 'pvcAlta', 2),
       ('enumofEstado', 'ofePlanificada', 0), ('enumofEstado', 'ofeProgramada', 1), ('enumofEstado', 'ofeLanzada', 2),
       ('enumofEstado', 'ofeIniciada', 3), ('enumofEstado', 'ofeTerminada', 4), ('enumofEstado', 'ofeOfAnulada', 5)
ON CONFLICT DO NOTHING;
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
SELECT e.nombenum, e.nombmiembro, 'a0000000-0000-0000-0000-000000000001', t.texto
  FROM (VALUES ('enumpvlEstado', 'pvlPedido', 'Pedido'), ('enumpvlEstado', 'pvlParcServido', 'Parcialmente servido'),
               ('enumpvlEstado', 'pvlServido', 'Servido'), ('enumpvlEstado', 'pvlCerrado', 'Cerrado'),
               ('enumpclEstado', 'pclpedido', 'Pedido'), ('enumpclEstado', 'pclparcservido', 'Parcialmente recibido'),
               ('enumpclEstado', 'pclservido', 'Recibido'), ('enumpclEstado', 'pclCerrado', 'Cerrado'),
               ('enumpvcPrioridad', 'pvcBaja', 'Baja'), ('enumpvcPrioridad', 'pvcMedia', 'Media'), ('enumpvcPrioridad', 'pvcAlta', 'Alta'),
               ('enumofEstado', 'ofePlanificada', 'Planificada'), ('enumofEstado', 'ofeProgramada', 'Programada'),
               ('enumofEstado', 'ofeLanzada', 'Lanzada'), ('enumofEstado', 'ofeIniciada', 'Iniciada'),
               ('enumofEstado', 'ofeTerminada', 'Terminada'), ('enumofEstado', 'ofeOfAnulada', 'Anulada')) AS t (nombenum, nombmiembro, texto)
  JOIN xenumerate e ON e.nombenum = t.nombenum AND e.nombmiembro = t.nombmiembro
ON CONFLICT DO NOTHING;
