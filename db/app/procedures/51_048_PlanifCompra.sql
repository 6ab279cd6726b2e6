-- 048 PlanifCompra: the purchase planning screens' grids (after 50_079's views, whose columns they
-- keep and extend; names are folded by now). The needs one by one (CIPlanifCompra's first grid)
-- with their origin (idorigen, 097 enumTipoOrigenPlanif), the article's classification, units,
-- whether it is made (produccion) and the supplier's name; the needs grouped by article and period
-- with the article's default supplier, units and purchase lead time.
CREATE OR REPLACE VIEW vfrmmntoplanifcompras AS
SELECT n.*, a.descarticulo, n.origen AS idorigen, a.idtipo, a.idfamilia, a.idsubfamilia,
       a.idudcompra, a.idudinterna, coalesce(a.fabrica, false) AS produccion, CAST(NULL AS timestamp) AS fechafabrica,
       p.descproveedor, ap.refproveedor
  FROM tbplanifnecesidadescompra n
  LEFT JOIN tbmaestroarticulo a ON a.idarticulo = n.idarticulo
  LEFT JOIN tbmaestroproveedor p ON p.idproveedor = n.idproveedor
  LEFT JOIN tbarticuloproveedor ap ON ap.idarticulo = n.idarticulo AND ap.idproveedor = n.idproveedor;

CREATE OR REPLACE VIEW vfrmmntoplanifcomprasagrup AS
SELECT g.*, a.descarticulo,
       (SELECT ap.idproveedor FROM tbarticuloproveedor ap WHERE ap.idarticulo = g.idarticulo
         ORDER BY coalesce(ap.predeterminado, false) DESC, ap.idproveedor LIMIT 1) AS idproveedor,
       a.idtipo, a.idfamilia, a.idsubfamilia, a.idudcompra, a.idudinterna,
       CAST(coalesce(a.plazocompra, 0) AS double precision) AS plazo,
       coalesce(a.fabrica, false) AS produccion, CAST(NULL AS uuid) AS idlineaplan
  FROM tbplanifnecesidadescompraagrup g
  LEFT JOIN tbmaestroarticulo a ON a.idarticulo = g.idarticulo;

-- The supplies in progress the planning takes from the documents this part makes (the purchase
-- programmes and requests, and the open purchase orders of intermediate articles: made and not
-- sold), as negative quantities on their delivery dates (079 PlanificacionCompras reads them when
-- a proposal becomes a request, a programme or an order).
CREATE OR REPLACE VIEW vplanifordencompraintermedio AS
SELECT l.idlineapedido, l.idpedido, c.npedido, l.idarticulo,
       -greatest(coalesce(l.qpedida, 0) - coalesce(l.qservida, 0), 0) AS cantidad, l.fechaentrega
  FROM tbpedidocompralinea l
  JOIN tbpedidocompracabecera c ON c.idpedido = l.idpedido
  JOIN tbmaestroarticulo a ON a.idarticulo = l.idarticulo
 WHERE coalesce(l.estado, 0) NOT IN (2, 3) AND coalesce(l.qpedida, 0) > coalesce(l.qservida, 0)
   AND coalesce(a.fabrica, false) AND NOT coalesce(a.venta, false);

CREATE OR REPLACE VIEW vplanifsolicitudcompra AS
SELECT l.idlineasolicitud, l.idsolicitud, l.idarticulo,
       -greatest(coalesce(l.qpendiente, coalesce(l.qsolicitada, 0) - coalesce(l.qtramitada, 0)), 0) AS cantidad, l.fechaentrega
  FROM tbsolicitudcompralinea l
 WHERE l.idarticulo IS NOT NULL AND coalesce(l.estado, 0) = 0
   AND coalesce(l.qpendiente, coalesce(l.qsolicitada, 0) - coalesce(l.qtramitada, 0)) > 0;

CREATE OR REPLACE VIEW vplanifprogramacompra AS
SELECT l.idlineaprograma, l.idprograma, l.idarticulo,
       -greatest(coalesce(l.qprevista, 0) - coalesce(l.qconfirmada, 0), 0) AS cantidad, l.fechaentrega
  FROM tbprogramacompralinea l
  JOIN tbprogramacompracabecera p ON p.idprograma = l.idprograma
  JOIN tbmaestroarticulo a ON a.idarticulo = l.idarticulo
 WHERE coalesce(p.activo, false) AND coalesce(l.qprevista, 0) > coalesce(l.qconfirmada, 0)
   AND NOT (coalesce(a.fabrica, false) AND NOT coalesce(a.venta, false));

CREATE OR REPLACE VIEW vplanifprogramacompraintermedio AS
SELECT l.idlineaprograma, l.idprograma, l.idarticulo,
       -greatest(coalesce(l.qprevista, 0) - coalesce(l.qconfirmada, 0), 0) AS cantidad, l.fechaentrega
  FROM tbprogramacompralinea l
  JOIN tbprogramacompracabecera p ON p.idprograma = l.idprograma
  JOIN tbmaestroarticulo a ON a.idarticulo = l.idarticulo
 WHERE coalesce(p.activo, false) AND coalesce(l.qprevista, 0) > coalesce(l.qconfirmada, 0)
   AND coalesce(a.fabrica, false) AND NOT coalesce(a.venta, false);
