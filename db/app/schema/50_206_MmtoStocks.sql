-- 206 MmtoStocks: the stock maintenance queries.

-- Transfers between warehouses whose entry line does not carry the price of its exit line (077
-- ProcesoStocks.RecuperarMovimientosTransferencia, CIRecalcularTransferencia): the entry
-- (IDTipoMovimiento 5, tmEntTransferencia) and exit (6, tmSalTransferencia) of one movement number.
CREATE VIEW "vCIRecalcularTransferencia" AS
    SELECT e."IDArticulo", a."DescArticulo", a."IDTipo", a."IDFamilia", a."CriterioValoracion",
           e."FechaDocumento", e."IDMovimiento", s."IDAlmacen" AS "IDAlmacenSalida", e."IDAlmacen" AS "IDAlmacenEntrada",
           e."Cantidad", s."PrecioA" AS "PrecioSalidaA", s."PrecioB" AS "PrecioSalidaB", e."PrecioA" AS "PrecioEntradaA",
           e."IDLineaMovimiento" AS "IDLineaMovimientoEntrada", s."IDLineaMovimiento" AS "IDLineaMovimientoSalida"
      FROM "tbHistoricoMovimiento" e
      JOIN "tbHistoricoMovimiento" s ON s."IDMovimiento" = e."IDMovimiento" AND s."IDArticulo" = e."IDArticulo" AND s."IDTipoMovimiento" = 6
      JOIN "tbMaestroArticulo" a ON a."IDArticulo" = e."IDArticulo"
     WHERE e."IDTipoMovimiento" = 5 AND coalesce(e."PrecioA", 0) <> coalesce(s."PrecioA", 0);

-- Items with the date of their last stock movement and their stock (CIArticuloSinMovimientos).
CREATE VIEW "vCIArticuloSinMovimientos" AS
    SELECT a."IDArticulo", a."DescArticulo", a."IDTipo", a."IDFamilia", a."IDEstado",
           (SELECT max(m."FechaDocumento") FROM "tbHistoricoMovimiento" m WHERE m."IDArticulo" = a."IDArticulo") AS "FechaUltimoMovimiento",
           (SELECT coalesce(sum(aa."StockFisico"), 0) FROM "tbArticuloAlmacen" aa WHERE aa."IDArticulo" = a."IDArticulo") AS "StockFisico"
      FROM "tbMaestroArticulo" a;

-- The lot movements the lot traceability follows (077 TrazabilidadLote, CITrazabilidadLote): every
-- line of the stock history with its article, kind, warehouse, lot and location. The history keeps
-- no document id, second quantity, customer or supplier, nor a colour: those stay empty.
CREATE VIEW "vNegTrazabilidadLote" AS
    SELECT m."IDLineaMovimiento", m."IDMovimiento", m."IDArticulo", a."DescArticulo", m."FechaDocumento" AS "FechaMovimiento",
           CAST(m."IDTipoMovimiento" AS varchar(10)) AS "CodTipoMovimiento", m."IDTipoMovimiento", m."IDAlmacen",
           m."Lote", coalesce(m."Ubicacion", '') AS "Ubicacion", CAST(NULL AS integer) AS "IDDocumento", m."Documento",
           m."FechaDocumento", m."Cantidad", CAST(NULL AS double precision) AS "Cantidad2",
           CAST(NULL AS varchar(25)) AS "IDClienteProveedor", CAST(NULL AS varchar(300)) AS "RazonSocial",
           CAST(NULL AS integer) AS "Color", CASE WHEN m."IDTipoMovimiento" = 0 THEN 1 ELSE 0 END AS "OrdenInventario"
      FROM "tbHistoricoMovimiento" m
      JOIN "tbMaestroArticulo" a ON a."IDArticulo" = m."IDArticulo"
     WHERE m."Lote" IS NOT NULL;

-- The stock of the lots the traceability reached (077 TrazabilidadLote.GetStock).
CREATE VIEW "vNegTrazabilidadStock" AS
    SELECT l."IDArticulo", a."DescArticulo", l."IDAlmacen", l."Lote", l."Ubicacion", l."StockFisico", l."StockFisico2",
           CAST(NULL AS integer) AS "Color"
      FROM "tbArticuloAlmacenLote" l
      JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo";

-- The valuation of every article and warehouse at each of its stock movements (077
-- ActualizacionPrecio.CalculoStockAValorar keeps, per article and warehouse, the movement that
-- fMovimientoAValorar picks for the date; CIActualizacionPrecio): the stock after the movement
-- (Acumulado) and its prices and amounts by each criterion: standard, last purchase, average (the
-- last average price recorded up to the movement, else the entries weighted by quantity), first in
-- first out by date (FifoF) and by movement (FifoFD: the newest entries covering the stock), and
-- the article's own criterion (Precio; enumtaValoracion: 0 standard, 1 FIFO date, 2 FIFO movement,
-- 3 average, 4 last purchase).
CREATE VIEW "vFrmCIValoracionAlmacenFecha" AS
    SELECT v.*,
           CASE v."CriterioValoracion" WHEN 1 THEN v."FifoF" WHEN 2 THEN v."FifoFD" WHEN 3 THEN v."PrecioMedio"
                                       WHEN 4 THEN v."PrecioUltimaCompra" ELSE v."PrecioEstandar" END AS "Precio",
           v."Acumulado" * CASE v."CriterioValoracion" WHEN 1 THEN v."FifoF" WHEN 2 THEN v."FifoFD" WHEN 3 THEN v."PrecioMedio"
                                       WHEN 4 THEN v."PrecioUltimaCompra" ELSE v."PrecioEstandar" END AS "ImportePrecio",
           v."Acumulado" * v."PrecioEstandar" AS "ImportePrecioEstandar",
           v."Acumulado" * v."PrecioUltimaCompra" AS "ImportePrecioUltimaCompra",
           v."Acumulado" * v."PrecioMedio" AS "ImportePrecioMedio",
           v."Acumulado" * v."FifoF" AS "ImporteFifoF",
           v."Acumulado" * v."FifoFD" AS "ImporteFifoFD"
      FROM (
    SELECT m."IDLineaMovimiento", m."IDArticulo", a."DescArticulo", m."IDAlmacen", a."IDTipo", a."IDFamilia", a."IDEstado", a."Activo",
           coalesce(a."CriterioValoracion", 0) AS "CriterioValoracion", a."IDUDInterna" AS "IDUdInterna", m."FechaDocumento",
           s."Acumulado",
           coalesce(a."PrecioEstandarA", 0) AS "PrecioEstandar",
           coalesce(a."PrecioUltimaCompraA", 0) AS "PrecioUltimaCompra",
           coalesce((SELECT r."PrecioA" FROM "tbHistoricoMovimiento" r
                      WHERE r."IDArticulo" = m."IDArticulo" AND r."IDAlmacen" = m."IDAlmacen" AND r."IDTipoMovimiento" = 32
                        AND (r."FechaDocumento", r."IDLineaMovimiento") <= (m."FechaDocumento", m."IDLineaMovimiento")
                      ORDER BY r."FechaDocumento" DESC, r."IDLineaMovimiento" DESC LIMIT 1),
                    (SELECT sum(e."Cantidad" * e."PrecioA") / nullif(sum(e."Cantidad"), 0) FROM "tbHistoricoMovimiento" e
                      WHERE e."IDArticulo" = m."IDArticulo" AND e."IDAlmacen" = m."IDAlmacen" AND e."Cantidad" > 0
                        AND (e."FechaDocumento", e."IDLineaMovimiento") <= (m."FechaDocumento", m."IDLineaMovimiento")),
                    a."PrecioEstandarA", 0) AS "PrecioMedio",
           coalesce(ff."Precio", ffu."PrecioA", a."PrecioEstandarA", 0) AS "FifoF",
           coalesce(fd."Precio", fdu."PrecioA", a."PrecioEstandarA", 0) AS "FifoFD"
      FROM "tbHistoricoMovimiento" m
      JOIN "tbMaestroArticulo" a ON a."IDArticulo" = m."IDArticulo"
      CROSS JOIN LATERAL (SELECT coalesce(sum(h."Cantidad"), 0) AS "Acumulado" FROM "tbHistoricoMovimiento" h
                           WHERE h."IDArticulo" = m."IDArticulo" AND h."IDAlmacen" = m."IDAlmacen"
                             AND (h."FechaDocumento", h."IDLineaMovimiento") <= (m."FechaDocumento", m."IDLineaMovimiento")) s
      LEFT JOIN LATERAL (SELECT sum(least(e."Cantidad", greatest(s."Acumulado" - e."Previo", 0)) * e."PrecioA")
                                / nullif(sum(least(e."Cantidad", greatest(s."Acumulado" - e."Previo", 0))), 0) AS "Precio"
                           FROM (SELECT h."Cantidad", h."PrecioA",
                                        coalesce(sum(h."Cantidad") OVER (ORDER BY h."FechaDocumento" DESC, h."IDLineaMovimiento" DESC
                                                 ROWS BETWEEN UNBOUNDED PRECEDING AND 1 PRECEDING), 0) AS "Previo"
                                   FROM "tbHistoricoMovimiento" h
                                  WHERE h."IDArticulo" = m."IDArticulo" AND h."IDAlmacen" = m."IDAlmacen" AND h."Cantidad" > 0
                                    AND (h."FechaDocumento", h."IDLineaMovimiento") <= (m."FechaDocumento", m."IDLineaMovimiento")) e) ff ON true
      LEFT JOIN LATERAL (SELECT h."PrecioA" FROM "tbHistoricoMovimiento" h
                          WHERE h."IDArticulo" = m."IDArticulo" AND h."IDAlmacen" = m."IDAlmacen" AND h."Cantidad" > 0
                            AND (h."FechaDocumento", h."IDLineaMovimiento") <= (m."FechaDocumento", m."IDLineaMovimiento")
                          ORDER BY h."FechaDocumento" DESC, h."IDLineaMovimiento" DESC LIMIT 1) ffu ON true
      LEFT JOIN LATERAL (SELECT sum(least(e."Cantidad", greatest(s."Acumulado" - e."Previo", 0)) * e."PrecioA")
                                / nullif(sum(least(e."Cantidad", greatest(s."Acumulado" - e."Previo", 0))), 0) AS "Precio"
                           FROM (SELECT h."Cantidad", h."PrecioA",
                                        coalesce(sum(h."Cantidad") OVER (ORDER BY h."IDLineaMovimiento" DESC
                                                 ROWS BETWEEN UNBOUNDED PRECEDING AND 1 PRECEDING), 0) AS "Previo"
                                   FROM "tbHistoricoMovimiento" h
                                  WHERE h."IDArticulo" = m."IDArticulo" AND h."IDAlmacen" = m."IDAlmacen" AND h."Cantidad" > 0
                                    AND h."IDLineaMovimiento" <= m."IDLineaMovimiento") e) fd ON true
      LEFT JOIN LATERAL (SELECT h."PrecioA" FROM "tbHistoricoMovimiento" h
                          WHERE h."IDArticulo" = m."IDArticulo" AND h."IDAlmacen" = m."IDAlmacen" AND h."Cantidad" > 0
                            AND h."IDLineaMovimiento" <= m."IDLineaMovimiento"
                          ORDER BY h."IDLineaMovimiento" DESC LIMIT 1) fdu ON true
           ) v;

-- The articles in each warehouse under the name the valuation's SQL gives them (077
-- ActualizacionPrecio.CalculoStockAValorar reads tbMaestroArticuloAlmacen).
CREATE VIEW "tbMaestroArticuloAlmacen" AS
    SELECT aa."IDArticulo", aa."IDAlmacen", aa."StockFisico" FROM "tbArticuloAlmacen" aa;
