-- 003 Alquiler (after 51_043, which gives the projects their address): the rental screen (MntoAlquiler) on the project tables of 078 (a rental is a
-- tbObraCabecera row with TipoMnto 1): the columns its work order card keeps and the views of the
-- contract, its work orders, its material lines, its rental conditions (tbObraTarifaAlquiler by Tipo:
-- 0 articles, 1 discounts, 2 insurances, 3 tariffs, 4 counters' excess) and the machine search.

ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "PedidoCliente" varchar(50);
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "FechaPrevistaEntrega" timestamp;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "FechaContabilizacion" timestamp;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "Traspasada" boolean DEFAULT false;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "TextoPublico" text;
-- The root work order of a rental work order (the rental save process keeps it, ProcesoObra.AsignarNivelTrabajoAlquiler).
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "IDOrigen" integer;
-- The article an insurance line is invoiced with (the insurance grid's IDArticuloFactura, by default
-- the rental insurance article of the parameters).
ALTER TABLE "tbObraTarifaAlquiler" ADD COLUMN IF NOT EXISTS "IDArticuloFactura" varchar(25);

CREATE OR REPLACE VIEW "vFrmMntoAlquiler" AS
SELECT o.*, c."DescCliente"
  FROM "tbObraCabecera" o
  LEFT JOIN "tbMaestroCliente" c ON c."IDCliente" = o."IDCliente";

CREATE OR REPLACE VIEW "VFrmAlquilerTrabajos" AS
SELECT t.*, a."DescArticulo"
  FROM "tbObraTrabajo" t
  LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = t."IDArticulo";

CREATE OR REPLACE VIEW "vFrmAlquilerMaterial" AS
SELECT m.*, m."IDLineaPadre" AS "IDLineaMaterialPadre",
       CASE WHEN COALESCE(m."Facturado", false) THEN 1 ELSE 0 END AS "EstadoFactura"
  FROM "tbObraMaterial" m;

CREATE OR REPLACE VIEW "vFrmAlquilerCondArticulos" AS
SELECT t.* FROM "tbObraTarifaAlquiler" t WHERE t."Tipo" = 0;
CREATE OR REPLACE VIEW "vFrmAlquilerCondDtos" AS
SELECT t.* FROM "tbObraTarifaAlquiler" t WHERE t."Tipo" = 1;
CREATE OR REPLACE VIEW "vFrmAlquilerCondSeguros" AS
SELECT t.* FROM "tbObraTarifaAlquiler" t WHERE t."Tipo" = 2;
CREATE OR REPLACE VIEW "vFrmAlquilerCondTarifas" AS
SELECT t.* FROM "tbObraTarifaAlquiler" t WHERE t."Tipo" = 3;
CREATE OR REPLACE VIEW "vFrmAlquilerCondExcesoContadores" AS
SELECT t.* FROM "tbObraTarifaAlquiler" t WHERE t."Tipo" = 4;

-- The machines the material lines take: every article, once per serial number it has (available or
-- not), an article without serial numbers once and available.
CREATE OR REPLACE VIEW "vfrmAlqSearchArticulo" AS
SELECT a."IDArticulo", a."DescArticulo", s."NSerie", COALESCE(s."Disponible", true) AS "Disponible"
  FROM "tbMaestroArticulo" a
  LEFT JOIN "tbArticuloNSerie" s ON s."IDArticulo" = a."IDArticulo" AND NOT COALESCE(s."Baja", false);
