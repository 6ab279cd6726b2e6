-- 048 PlanifCompra: the reorder point screen (CIPuntoPedido, ArticuloAlmacen.PlanificacionPorPuntoPedido):
-- each article in each warehouse with its physical stock against its reorder point (Diferencia) and
-- its safety stock (DiferenciaSS), whether it is bought or made, its lot, lead times and units; the
-- rows the orders to create (CIOrdenesACrear) and the purchases to generate (CIGenerarCompra) start
-- from, keyed by IDMarca (article|warehouse).
CREATE OR REPLACE VIEW "vCIPuntoPedido" AS
SELECT aa."IDArticulo" || '|' || aa."IDAlmacen" AS "IDMarca", aa."IDArticulo", a."DescArticulo", aa."IDAlmacen",
       a."IDTipo", a."IDFamilia", a."IDSubfamilia" AS "IDSubFamilia",
       coalesce(a."Compra", false) AS "Compra", coalesce(a."Fabrica", false) AS "Fabrica",
       coalesce(aa."StockFisico", 0) AS "StockFisico", coalesce(aa."PuntoPedido", 0) AS "PuntoPedido",
       coalesce(aa."StockSeguridad", 0) AS "StockSeguridad",
       coalesce(aa."StockFisico", 0) - coalesce(aa."PuntoPedido", 0) AS "Diferencia",
       coalesce(aa."StockFisico", 0) - coalesce(aa."StockSeguridad", 0) AS "DiferenciaSS",
       coalesce(nullif(aa."LoteMinimo", 0), a."LoteMinimo", 0) AS "LoteMinimo",
       CAST(CASE WHEN coalesce(a."Fabrica", false) THEN coalesce(a."PlazoFabricacion", 0) ELSE coalesce(a."PlazoCompra", 0) END AS double precision) AS "Plazo",
       CAST(coalesce(a."PlazoFabricacion", 0) AS double precision) AS "PlazoFabricacion",
       CAST(CASE WHEN coalesce(a."AplicarLoteMRP", false) THEN 1 ELSE 0 END AS integer) AS "AplicarLoteMRP",
       CAST(coalesce(a."CapacidadDiaria", 0) AS double precision) AS "CapacidadDiaria",
       CAST(0 AS double precision) AS "PorcentajeRechazo", CAST(0 AS double precision) AS "PlazoCalculado",
       CAST(NULL AS timestamp) AS "FechaInicio", CAST(NULL AS timestamp) AS "FechaFin",
       a."IDUDCompra" AS "IDUdCompra", a."IDUDInterna" AS "IDUdInterna", CAST(NULL AS integer) AS "IDOrdenLinea"
  FROM "tbArticuloAlmacen" aa
  JOIN "tbMaestroArticulo" a ON a."IDArticulo" = aa."IDArticulo";

-- The suppliers of an article as the reorder point's purchases take them (the default one first):
-- their reference, optimum lot, lead time and purchase unit.
CREATE OR REPLACE VIEW "VCtlCIPuntoPedidoProveedores" AS
SELECT ap."IDArticulo", ap."IDProveedor", p."DescProveedor", ap."RefProveedor",
       coalesce(ap."LoteMinimo", 0) AS "LoteOptimo", coalesce(ap."PlazoEntrega", 0) AS "Plazo",
       coalesce(ap."IDUDCompra", a."IDUDCompra") AS "IDUdCompra", coalesce(ap."Predeterminado", false) AS "Predeterminado"
  FROM "tbArticuloProveedor" ap
  JOIN "tbMaestroArticulo" a ON a."IDArticulo" = ap."IDArticulo"
  LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = ap."IDProveedor"
 ORDER BY ap."IDArticulo", coalesce(ap."Predeterminado", false) DESC, ap."IDProveedor";
