-- 130 DesajusteStock: the article-warehouse stock (tbArticuloAlmacen.StockFisico, "StockAlmacen")
-- against its breakdown (the sum of its lots, or the count of its serial numbers in the warehouse,
-- "StockFisico"), for the pairs where the two disagree (CIDesajusteStock, lot or serial option).
ALTER TABLE "tbArticuloAlmacen" ADD COLUMN IF NOT EXISTS "Inventariado" boolean DEFAULT false;
ALTER TABLE "tbArticuloAlmacen" ADD COLUMN IF NOT EXISTS "FechaUltimoInventario" timestamp;

CREATE VIEW "vCIDesajusteStockLotes" AS
    SELECT aa."IDArticulo", a."DescArticulo", aa."IDAlmacen", al."DescAlmacen",
           coalesce(l."StockLotes", 0) AS "StockFisico", coalesce(aa."StockFisico", 0) AS "StockAlmacen",
           coalesce(aa."Inventariado", false) AS "Inventariado", aa."FechaUltimoInventario",
           a."GestionStockPorLotes", a."NSerieObligatorio"
      FROM "tbArticuloAlmacen" aa
      JOIN "tbMaestroArticulo" a ON a."IDArticulo" = aa."IDArticulo"
      JOIN "tbMaestroAlmacen" al ON al."IDAlmacen" = aa."IDAlmacen"
      LEFT JOIN (SELECT "IDArticulo", "IDAlmacen", sum("StockFisico") AS "StockLotes"
                   FROM "tbArticuloAlmacenLote" GROUP BY "IDArticulo", "IDAlmacen") l
             ON l."IDArticulo" = aa."IDArticulo" AND l."IDAlmacen" = aa."IDAlmacen"
     WHERE a."GestionStockPorLotes" = true
       AND coalesce(l."StockLotes", 0) <> coalesce(aa."StockFisico", 0);

CREATE VIEW "vCIDesajusteStockSeries" AS
    SELECT aa."IDArticulo", a."DescArticulo", aa."IDAlmacen", al."DescAlmacen",
           CAST(coalesce(s."Unidades", 0) AS double precision) AS "StockFisico", coalesce(aa."StockFisico", 0) AS "StockAlmacen",
           coalesce(aa."Inventariado", false) AS "Inventariado", aa."FechaUltimoInventario",
           a."GestionStockPorLotes", a."NSerieObligatorio"
      FROM "tbArticuloAlmacen" aa
      JOIN "tbMaestroArticulo" a ON a."IDArticulo" = aa."IDArticulo"
      JOIN "tbMaestroAlmacen" al ON al."IDAlmacen" = aa."IDAlmacen"
      LEFT JOIN (SELECT "IDArticulo", "IDAlmacen", count(*) AS "Unidades"
                   FROM "tbArticuloNSerie"
                  WHERE coalesce("Disponible", true) = true AND coalesce("Baja", false) = false
                  GROUP BY "IDArticulo", "IDAlmacen") s
             ON s."IDArticulo" = aa."IDArticulo" AND s."IDAlmacen" = aa."IDAlmacen"
     WHERE a."NSerieObligatorio" = true
       AND coalesce(s."Unidades", 0) <> coalesce(aa."StockFisico", 0);
