-- 117 ControlPrdNET (the shop-floor terminal): the operators who report production at it
-- (BonosProduccion), the fields of its production record that the report table lacks (the item's
-- description, the incident and the production unit it carries from the order's operation; the
-- centre's rates that OFControl.AsignarTasas copies onto the report when it is posted), and
-- the grid of its order selection: the operations of the orders not ended nor cancelled (those that
-- OFControl's order rule accepts), by centre.
ALTER TABLE "tbMaestroOperario" ADD COLUMN IF NOT EXISTS "BonosProduccion" boolean DEFAULT false;
ALTER TABLE "tbOFControl" ADD COLUMN IF NOT EXISTS "DescArticulo" varchar(300);
ALTER TABLE "tbOFControl" ADD COLUMN IF NOT EXISTS "IDIncidencia" varchar(10);
ALTER TABLE "tbOFControl" ADD COLUMN IF NOT EXISTS "IDUdProduccion" varchar(10);
ALTER TABLE "tbOFControl" ADD COLUMN IF NOT EXISTS "TasaPreparacionA" double precision DEFAULT 0;
ALTER TABLE "tbOFControl" ADD COLUMN IF NOT EXISTS "TasaPreparacionB" double precision DEFAULT 0;
ALTER TABLE "tbOFControl" ADD COLUMN IF NOT EXISTS "TasaEjecucionA" double precision DEFAULT 0;
ALTER TABLE "tbOFControl" ADD COLUMN IF NOT EXISTS "TasaEjecucionB" double precision DEFAULT 0;
ALTER TABLE "tbOFControl" ADD COLUMN IF NOT EXISTS "TasaManoObraA" double precision DEFAULT 0;
ALTER TABLE "tbOFControl" ADD COLUMN IF NOT EXISTS "TasaManoObraB" double precision DEFAULT 0;

CREATE OR REPLACE VIEW "vOP_gridOrden" AS
SELECT r."IDOrdenRuta", o."IDOrden", o."NOrden", o."IDArticulo", a."DescArticulo", r."Secuencia",
       r."IDOperacion", r."DescOperacion", r."IDCentro", r."IDUdProduccion", r."FactorProduccion",
       r."FactorHombre", o."QFabricar", o."QFabricada", o."Estado"
  FROM "tbOrdenRuta" r
  JOIN "tbOrdenFabricacion" o ON o."IDOrden" = r."IDOrden"
  LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = o."IDArticulo"
 WHERE o."Estado" NOT IN (4, 5);
