-- 045 OrdenFabricacion: the lots in stock that frmAsignarLotes (CIOrdenEstructuraLotes' "Asignar Lotes
-- a OF") offers for a component in the default warehouse, oldest first. A lot in stock is its own
-- initial lot (LoteInicial), the one it keeps when moved to the order's warehouse.
CREATE OR REPLACE VIEW "vfrmAsignarLotesPreparacionLotesAlmacen" AS
SELECT l."IDArticulo", l."IDAlmacen", l."Lote", l."Lote" AS "LoteInicial", l."Ubicacion", l."StockFisico",
       l."FechaCreacionAudi"
  FROM "tbArticuloAlmacenLote" l;
