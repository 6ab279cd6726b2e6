-- 079 Planificacion: the procedures the planning processes call by name (bodies in lower case,
-- result columns quoted in the case the callers read).

-- The views the planning reads (made here, after every part's tables are in and their names are
-- folded, as they read the tables of 077, 081 and the purchases; their columns in lower case, as the
-- planning's SQL names them unquoted).
-- The item data the work stores take (AlmacenTrabajoFabricacion/AlmacenTrabajoCompras): an item in
-- each of its warehouses (the default one first), with its stock, order point, lot, safety stock,
-- lead times and kind; the main supplier's and its purchase unit for purchases.
CREATE OR REPLACE VIEW vplaniffabricadatosarticulo AS
SELECT a.idarticulo, aa.idalmacen, coalesce(aa.stockfisico, 0) AS stockfisico,
       coalesce(aa.puntopedido, 0) AS puntopedido,
       coalesce(nullif(aa.loteminimo, 0), a.loteminimo, 0) AS loteminimo,
       coalesce(aa.stockseguridad, 0) AS stockseguridad, CAST(0 AS double precision) AS porcentajerechazo,
       coalesce(a.capacidaddiaria, 0) AS capacidaddiaria, coalesce(a.aplicarlotemrp, false) AS aplicarlotemrp,
       CAST(coalesce(a.plazocompra, 0) AS integer) AS plazo, coalesce(a.plazofabricacion, 0) AS plazofabricacion,
       CASE WHEN coalesce(a.fabrica, false) THEN 1 ELSE 0 END AS fabrica,
       0 AS factor, CAST(0 AS double precision) AS factorfabrica,
       coalesce(a.fantasma, false) AS fantasma, coalesce(a.kit, false) AS kitventa
  FROM tbmaestroarticulo a
  JOIN tbarticuloalmacen aa ON aa.idarticulo = a.idarticulo
 ORDER BY a.idarticulo, coalesce(aa.predeterminado, false) DESC, aa.idalmacen;

CREATE OR REPLACE VIEW vplanifcompradatosarticulo AS
SELECT a.idarticulo, p.idproveedor, coalesce(p.idudcompra, a.idudcompra) AS idudcompra,
       coalesce(s.stockfisico, 0) AS stockfisico, coalesce(nullif(p.loteminimo, 0), a.loteminimo, 0) AS lote,
       CAST(coalesce(nullif(p.plazoentrega, 0), a.plazocompra, 0) AS integer) AS plazo,
       coalesce(a.plazofabricacion, 0) AS plazofabricacion, coalesce(s.puntopedido, 0) AS puntopedido,
       CASE WHEN coalesce(a.compra, false) THEN 1 ELSE 0 END AS compra,
       CASE WHEN coalesce(a.fabrica, false) THEN 1 ELSE 0 END AS fabrica,
       CASE WHEN coalesce(a.venta, false) THEN 1 ELSE 0 END AS venta,
       coalesce(s.stockseguridad, 0) AS stockseguridad, 0 AS factor, CAST(0 AS double precision) AS factorfabrica,
       coalesce(a.aplicarlotemrp, false) AS aplicarlotemrp, coalesce(a.capacidaddiaria, 0) AS capacidaddiaria,
       CASE WHEN coalesce(a.fantasma, false) THEN 1 ELSE 0 END AS fantasma, coalesce(a.kit, false) AS kitventa
  FROM tbmaestroarticulo a
  LEFT JOIN (SELECT idarticulo, sum(coalesce(stockfisico, 0)) AS stockfisico, sum(coalesce(puntopedido, 0)) AS puntopedido,
                    sum(coalesce(stockseguridad, 0)) AS stockseguridad
               FROM tbarticuloalmacen GROUP BY idarticulo) s ON s.idarticulo = a.idarticulo
  LEFT JOIN tbarticuloproveedor p ON p.idarticulo = a.idarticulo AND coalesce(p.principal, false);

-- The plan's sources. Sales orders: the open lines of an article, what is still to serve, at their
-- delivery date.
CREATE OR REPLACE VIEW vplanifpedidoventa AS
SELECT l.idlineapedido, l.idpedido, c.npedido, l.idarticulo, c.idcliente,
       greatest(coalesce(l.qpedida, 0) - coalesce(l.qservida, 0), 0) AS cantidad, l.fechaentrega
  FROM tbpedidoventalinea l
  JOIN tbpedidoventacabecera c ON c.idpedido = l.idpedido
 WHERE l.idarticulo IS NOT NULL AND coalesce(l.estado, 0) NOT IN (2, 3)
   AND coalesce(l.qpedida, 0) > coalesce(l.qservida, 0);

-- Sales programs: the lines of active programs, what is still to serve of what is forecast, at their
-- delivery date.
CREATE OR REPLACE VIEW vplanifprogramaventa AS
SELECT l.idlineaprograma, l.idprograma, l.idarticulo, c.idcliente,
       greatest(coalesce(l.qprevista, 0) - coalesce(l.qservida, 0), 0) AS cantidad, l.fechaentrega
  FROM tbprogramalinea l
  JOIN tbprogramacabecera c ON c.idprograma = l.idprograma
 WHERE l.idarticulo IS NOT NULL AND coalesce(c.activo, true)
   AND coalesce(l.qprevista, 0) > coalesce(l.qservida, 0);

-- Work orders not ended (not closed, cancelled, made or settled): what they still make is a supply of
-- their item in progress (a negative quantity), from their start date; QFabricar their quantity.
CREATE OR REPLACE VIEW vplanifordenfabricacion AS
SELECT o.idorden, o.norden, o.idarticulo,
       -greatest(coalesce(o.qfabricar, 0) - coalesce(o.qfabricada, 0), 0) AS cantidad,
       o.fechainicio, coalesce(o.qfabricar, 0) AS qfabricar, o.fechafin
  FROM tbordenfabricacion o
 WHERE coalesce(o.estado, 0) NOT IN (4, 5, 10, 11, 12);

-- ... and the materials those orders have still to consume (a demand of each component at the
-- order's start).
CREATE OR REPLACE VIEW vplanifordenfabricacionintermedio AS
SELECT o.idorden, o.norden, oe.idcomponente AS idarticulo,
       greatest(coalesce(oe.qnecesaria, 0) - coalesce(oe.qconsumida, 0), 0) AS cantidad,
       o.fechainicio, CAST(0 AS double precision) AS qfabricar, o.fechafin
  FROM tbordenestructura oe
  JOIN tbordenfabricacion o ON o.idorden = oe.idorden
 WHERE coalesce(o.estado, 0) NOT IN (4, 5, 10, 11, 12)
   AND coalesce(oe.qnecesaria, 0) > coalesce(oe.qconsumida, 0);

-- Open purchase order lines: what is still to receive is a supply in progress (negative).
CREATE OR REPLACE VIEW vplanifordencompra AS
SELECT l.idlineapedido, l.idpedido, c.npedido, l.idarticulo,
       -greatest(coalesce(l.qpedida, 0) - coalesce(l.qservida, 0), 0) AS cantidad, l.fechaentrega
  FROM tbpedidocompralinea l
  JOIN tbpedidocompracabecera c ON c.idpedido = l.idpedido
 WHERE l.idarticulo IS NOT NULL AND coalesce(l.estado, 0) NOT IN (2, 3)
   AND coalesce(l.qpedida, 0) > coalesce(l.qservida, 0);

-- Order points: an item below its order point in a warehouse needs what brings it back to it.
CREATE OR REPLACE VIEW vplanifpuntopedido AS
SELECT aa.idarticulo, aa.idalmacen, coalesce(aa.puntopedido, 0) - coalesce(aa.stockfisico, 0) AS puntopedido
  FROM tbarticuloalmacen aa
  JOIN tbmaestroarticulo a ON a.idarticulo = aa.idarticulo
 WHERE coalesce(aa.puntopedido, 0) > coalesce(aa.stockfisico, 0) AND coalesce(a.fabrica, false) AND coalesce(a.venta, false);

CREATE OR REPLACE VIEW vplanifpuntopedidointermedio AS
SELECT aa.idarticulo, aa.idalmacen, coalesce(aa.puntopedido, 0) - coalesce(aa.stockfisico, 0) AS puntopedido
  FROM tbarticuloalmacen aa
  JOIN tbmaestroarticulo a ON a.idarticulo = aa.idarticulo
 WHERE coalesce(aa.puntopedido, 0) > coalesce(aa.stockfisico, 0) AND coalesce(a.fabrica, false) AND NOT coalesce(a.venta, false);

CREATE OR REPLACE VIEW vplanifpuntopedidocompra AS
SELECT aa.idarticulo, aa.idalmacen, coalesce(aa.puntopedido, 0) - coalesce(aa.stockfisico, 0) AS puntopedido
  FROM tbarticuloalmacen aa
  JOIN tbmaestroarticulo a ON a.idarticulo = aa.idarticulo
 WHERE coalesce(aa.puntopedido, 0) > coalesce(aa.stockfisico, 0) AND coalesce(a.compra, false) AND NOT coalesce(a.fabrica, false);

-- The planning screens' grids: the needs one by one and grouped, with the item's description.
CREATE OR REPLACE VIEW vfrmmntoplaniffabricacion AS
SELECT n.*, a.descarticulo
  FROM tbplanifnecesidadesfabricacion n
  LEFT JOIN tbmaestroarticulo a ON a.idarticulo = n.idarticulo;

CREATE OR REPLACE VIEW vfrmmntoplaniffabagrup AS
SELECT g.*, a.descarticulo
  FROM tbplanifnecesidadesfabricacionagrup g
  LEFT JOIN tbmaestroarticulo a ON a.idarticulo = g.idarticulo;

CREATE OR REPLACE VIEW vfrmmntoplanifcompras AS
SELECT n.*, a.descarticulo
  FROM tbplanifnecesidadescompra n
  LEFT JOIN tbmaestroarticulo a ON a.idarticulo = n.idarticulo;

CREATE OR REPLACE VIEW vfrmmntoplanifcomprasagrup AS
SELECT g.*, a.descarticulo
  FROM tbplanifnecesidadescompraagrup g
  LEFT JOIN tbmaestroarticulo a ON a.idarticulo = g.idarticulo;

-- An item of a user's work store with its description (the screens' detail of an item).
CREATE OR REPLACE VIEW vnegplaniffabricadetalle AS
SELECT w.*, a.descarticulo
  FROM tbplanifalmacentrabajofabricacion w
  LEFT JOIN tbmaestroarticulo a ON a.idarticulo = w.idarticulo;

CREATE OR REPLACE VIEW vnegplanifcompradetalle AS
SELECT w.*, a.descarticulo
  FROM tbplanifalmacentrabajocompras w
  LEFT JOIN tbmaestroarticulo a ON a.idarticulo = w.idarticulo;

-- Clears a user's production planning (PlanificacionFabricacion.BorradoTablasFabricacion, before the
-- plan is rebuilt): the plan, the work store, the need records and the needs, one by one and grouped.
CREATE OR REPLACE FUNCTION sp_planifborradotablasfabricacion(p_idusuario varchar)
RETURNS void
LANGUAGE plpgsql AS $$
BEGIN
    DELETE FROM tbplanifplanfabricacion WHERE idusuario = p_idusuario::uuid;
    DELETE FROM tbplanifalmacentrabajofabricacion WHERE idusuario = p_idusuario::uuid;
    DELETE FROM tbplaniftempfechasfabricacion WHERE idusuario = p_idusuario::uuid;
    DELETE FROM tbplanifnecesidadesfabricacion WHERE idusuario = p_idusuario::uuid;
    DELETE FROM tbplanifnecesidadesfabricacionagrup WHERE idusuario = p_idusuario::uuid;
END $$;

-- ... and the purchase planning's (PlanificacionCompras.BorradoTablasCompras).
CREATE OR REPLACE FUNCTION sp_planifborradotablascompras(p_idusuario varchar)
RETURNS void
LANGUAGE plpgsql AS $$
BEGIN
    DELETE FROM tbplanifplancompras WHERE idusuario = p_idusuario::uuid;
    DELETE FROM tbplanifalmacentrabajocompras WHERE idusuario = p_idusuario::uuid;
    DELETE FROM tbplaniftempfechascompras WHERE idusuario = p_idusuario::uuid;
    DELETE FROM tbplanifnecesidadescompra WHERE idusuario = p_idusuario::uuid;
    DELETE FROM tbplanifnecesidadescompraagrup WHERE idusuario = p_idusuario::uuid;
END $$;

-- The components of an item's main structure, one level down (General.ObtenerEstructuraExplosion,
-- the planning's explosion; the planning goes down level by level itself): each with its quantity a
-- unit of the item (the line's quantity over the quantity it is given for) and its waste, numbered
-- (ID) under the item (IDPadre 0, Nivel 1). With fabrica only the components made in the factory
-- or phantom, which the production planning plans; without it all, as the purchase planning needs.
CREATE OR REPLACE FUNCTION sp_planifestructuraexplosion(particulo varchar, fabrica boolean)
RETURNS TABLE ("ID" integer, "IdComponente" varchar, "Nivel" integer, "Cantidad" numeric, "Merma" numeric,
               "IDPadre" integer, "IDArticuloAnterior" varchar)
LANGUAGE sql STABLE AS $$
    SELECT CAST(row_number() OVER (ORDER BY e.secuencia, e.idestrcomp) AS integer),
           e.idcomponente, 1,
           CAST(coalesce(e.cantidad, 0) / coalesce(nullif(e.cantidadproduccion, 0), 1) AS numeric),
           CAST(coalesce(e.merma, 0) AS numeric), 0, particulo
      FROM tbestructura e
      JOIN tbarticuloestructura ae ON ae.idarticulo = e.idarticulo AND ae.idestructura = e.idestructura
                                  AND coalesce(ae.principal, false)
      JOIN tbmaestroarticulo c ON c.idarticulo = e.idcomponente
     WHERE e.idarticulo = particulo
       AND (NOT coalesce(sp_planifestructuraexplosion.fabrica, false) OR coalesce(c.fabrica, false) OR coalesce(c.fantasma, false))
$$;

-- Where an item stands in a user's last planning (General.GetArticuloDetalle, the screens' detail of
-- an item): its needs in the production (pfabrica) or purchase planning, each with the item it was
-- exploded from and the document it comes from, by need date.
CREATE OR REPLACE FUNCTION sp_planifestructuraimplosion(particulo varchar, pidusuario uuid, pfabrica boolean)
RETURNS TABLE ("IDNecesidad" integer, "IDArticulo" varchar, "IDArticuloAnterior" varchar, "IDArticuloInicial" varchar,
               "Origen" integer, "NDocumento" varchar, "FechaNecesidad" timestamp, "Cantidad" double precision,
               "Necesidad" double precision, "StockInicial" double precision, "StockFinal" double precision)
LANGUAGE sql STABLE AS $$
    SELECT n.idnecesidad, n.idarticulo, n.idarticuloanterior, n.idarticuloinicial, n.origen, n.ndocumento,
           n.fechanecesidad, n.cantidad, n.necesidad, n.stockinicial, n.stockfinal
      FROM tbplanifnecesidadesfabricacion n
     WHERE coalesce(pfabrica, false) AND n.idarticulo = particulo AND n.idusuario = pidusuario
    UNION ALL
    SELECT n.idnecesidad, n.idarticulo, n.idarticuloanterior, n.idarticuloinicial, n.origen, n.ndocumento,
           n.fechanecesidad, n.cantidad, n.necesidad, n.stockinicial, n.stockfinal
      FROM tbplanifnecesidadescompra n
     WHERE NOT coalesce(pfabrica, false) AND n.idarticulo = particulo AND n.idusuario = pidusuario
     ORDER BY 7, 1
$$;
