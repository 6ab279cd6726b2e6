-- 078 Obra: what the rules of a rental's header, jobs and rate lines read (the rentals' screen,
-- OBALQUILER, and the projects', MGEO). Loaded after the delivery notes, stock and articles they read.

-- A job of a rental is ended (its state set to Terminado: ObraTrabajo.ValidarTrabajoTerminado) only
-- once nothing is left to ship or to come back. Still to ship: its material lines not wholly served.
CREATE OR REPLACE VIEW "vAlquilerCIPropuestaCierreEstadoEnvios" AS
SELECT m."IDTrabajo", m."IDObra", m."IDLineaMaterial", m."IDMaterial", m."DescMaterial", m."Lote",
       coalesce(m."QPrev", 0) AS "QPrev", coalesce(m."QServida", 0) AS "QServida",
       coalesce(m."QPrev", 0) - coalesce(m."QServida", 0) AS "QPendiente"
  FROM "tbObraMaterial" m
 WHERE coalesce(m."QPrev", 0) - coalesce(m."QServida", 0) > 0;

-- Still to come back: each delivery note line of the job with what of it has not been returned
-- (QPendiente: its quantity less the lines of the rental's return and consumption notes, parameters
-- TALBRETALQ and TALBCONSUM, of the same article and lot of the work, dated from it on). The rule asks
-- for the lines of the deposit notes (TALBDEPOS).
CREATE OR REPLACE VIEW "vAlquilerCIPropuestaCierreEstadoRetornos" AS
SELECT l."IDTrabajo", l."IDObra", l."IDLineaAlbaran", c."IDAlbaran", c."NAlbaran", c."IDTipoAlbaran", l."IDArticulo", l."Lote",
       coalesce(l."QServida", 0) AS "QServida",
       coalesce(l."QServida", 0) - coalesce((SELECT sum(abs(coalesce(rl."QServida", 0)))
                                                FROM "tbAlbaranVentaLinea" rl
                                                JOIN "tbAlbaranVentaCabecera" rc ON rc."IDAlbaran" = rl."IDAlbaran"
                                               WHERE rc."IDTipoAlbaran" IN (SELECT btrim(p."Valor") FROM "tbParametro" p
                                                                             WHERE p."IDParametro" IN ('TALBRETALQ', 'TALBCONSUM'))
                                                 AND rl."IDObra" = l."IDObra" AND rl."IDArticulo" = l."IDArticulo"
                                                 AND coalesce(rl."Lote", '') = coalesce(l."Lote", '')
                                                 AND rc."FechaAlbaran" >= c."FechaAlbaran"), 0) AS "QPendiente"
  FROM "tbAlbaranVentaLinea" l
  JOIN "tbAlbaranVentaCabecera" c ON c."IDAlbaran" = l."IDAlbaran";

-- The stock a project's warehouse still holds (ObraCabecera.CambioEstado: a project closed with its
-- warehouse empty has the warehouse put out of use).
CREATE OR REPLACE VIEW "vAlquilerStockTotalArticuloAlmacen" AS
SELECT aa."IDAlmacen", sum(aa."StockFisico") AS "StockTotal"
  FROM "tbArticuloAlmacen" aa
 GROUP BY aa."IDAlmacen";

-- An article of a rental's rate line (ObraTarifaAlquiler.CambioIDArticuloPrecioArticulo): how it is
-- billed as a rental, whether its type is special, its valuation unit, and whether rentals of it take
-- no discount (the article's own flag).
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "SinDtoEnAlquiler" boolean DEFAULT false;
CREATE OR REPLACE VIEW "vFrmArticulosConTipoEspecial" AS
SELECT a."IDArticulo", a."DescArticulo", a."IDTipo", coalesce(a."TipoFactAlquiler", 0) AS "TipoFactAlquiler",
       coalesce(t."Especial", false) AS "Especial", a."UDValoracion", coalesce(a."SinDtoEnAlquiler", false) AS "SinDtoEnAlquiler"
  FROM "tbMaestroArticulo" a
  LEFT JOIN "tbMaestroTipoArticulo" t ON t."IDTipo" = a."IDTipo";
