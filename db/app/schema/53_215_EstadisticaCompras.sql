-- 215 EstadisticaCompras: the purchase statistics (invoices by header and by line, by article, by
-- supplier and by unit; received delivery note lines, with their lots) in currency A or B, and the
-- purchase invoices' declaration marks (ActFacCom: 347, 349, 349 services, triangular operation).
-- Numbered 53 so it loads after the purchase parts that declare and extend the documents' tables.
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "Enviar347" boolean DEFAULT true;
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "Enviar349" boolean DEFAULT false;
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "Servicios349" boolean DEFAULT false;
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "OpeTriangular" boolean DEFAULT false;
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "BaseImponible" double precision DEFAULT 0;
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "ImpIVA" double precision DEFAULT 0;
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "ImpTotal" double precision DEFAULT 0;
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "IDCentroGestion" varchar(10);
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "ImpDtoFactura" double precision DEFAULT 0;
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "ImpDpp" double precision DEFAULT 0;
ALTER TABLE "tbFacturaCompraLinea" ADD COLUMN IF NOT EXISTS "IDLineaAlbaran" integer;
ALTER TABLE "tbFacturaCompraLinea" ADD COLUMN IF NOT EXISTS "IDAlbaran" integer;
ALTER TABLE "tbFacturaCompraLinea" ADD COLUMN IF NOT EXISTS "IDObra" integer;
ALTER TABLE "tbFacturaCompraLinea" ADD COLUMN IF NOT EXISTS "IDTrabajo" integer;
ALTER TABLE "tbAlbaranCompraLinea" ADD COLUMN IF NOT EXISTS "IDObra" integer;
ALTER TABLE "tbAlbaranCompraLinea" ADD COLUMN IF NOT EXISTS "Lote" varchar(25);
ALTER TABLE "tbMaestroProveedor" ADD COLUMN IF NOT EXISTS "IDMercado" varchar(10);
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "DescTrabajo" varchar(300);

-- The invoices whose marks are changed, with the supplier's market, country and zone.
CREATE VIEW "vFrmActualizarFacturaCompra" AS
    SELECT c."IDFactura", c."NFactura", c."IDContador", c."FechaFactura", c."IDProveedor", p."DescProveedor",
           p."IDMercado", p."IDPais", p."IDZona", c."Estado", CAST(coalesce(c."Estado", 0) = 1 AS boolean) AS "Contabilizado",
           coalesce(c."Enviar347", true) AS "Enviar347", coalesce(c."Enviar349", false) AS "Enviar349",
           coalesce(c."Servicios349", false) AS "Servicios349", coalesce(c."OpeTriangular", false) AS "OpeTriangular",
           c."BaseImponible", c."ImpTotal"
      FROM "tbFacturaCompraCabecera" c
      LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = c."IDProveedor";

-- The invoices, their amounts in currency A (B), with the supplier's classification.
CREATE VIEW "VFrmEstadisticaFacturaCompraA" AS
    SELECT c."IDFactura", c."NFactura", c."IDContador", c."FechaFactura", c."IDProveedor", p."DescProveedor",
           p."IDMercado", p."IDZona", p."IDPais", coalesce(p."EmpresaGrupo", false) AS "EmpresaGrupo", c."Estado", c."IDMoneda",
           coalesce((SELECT sum(coalesce(l."ImporteA", l."Importe")) FROM "tbFacturaCompraLinea" l WHERE l."IDFactura" = c."IDFactura"), 0) AS "ImpLineas",
           coalesce(c."ImpDtoFactura", 0) * coalesce(c."CambioA", 1) AS "ImpDtoFactura",
           coalesce(c."ImpDpp", 0) * coalesce(c."CambioA", 1) AS "ImpDpp",
           coalesce(c."BaseImponible", 0) * coalesce(c."CambioA", 1) AS "BaseImponible",
           coalesce(c."ImpIVA", 0) * coalesce(c."CambioA", 1) AS "ImpIVA",
           coalesce(c."ImpTotal", 0) * coalesce(c."CambioA", 1) AS "ImpTotal"
      FROM "tbFacturaCompraCabecera" c
      LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = c."IDProveedor";
CREATE VIEW "VFrmEstadisticaFacturaCompraB" AS
    SELECT c."IDFactura", c."NFactura", c."IDContador", c."FechaFactura", c."IDProveedor", p."DescProveedor",
           p."IDMercado", p."IDZona", p."IDPais", coalesce(p."EmpresaGrupo", false) AS "EmpresaGrupo", c."Estado", c."IDMoneda",
           coalesce((SELECT sum(coalesce(l."ImporteB", l."Importe")) FROM "tbFacturaCompraLinea" l WHERE l."IDFactura" = c."IDFactura"), 0) AS "ImpLineas",
           coalesce(c."ImpDtoFactura", 0) * coalesce(c."CambioB", 1) AS "ImpDtoFactura",
           coalesce(c."ImpDpp", 0) * coalesce(c."CambioB", 1) AS "ImpDpp",
           coalesce(c."BaseImponible", 0) * coalesce(c."CambioB", 1) AS "BaseImponible",
           coalesce(c."ImpIVA", 0) * coalesce(c."CambioB", 1) AS "ImpIVA",
           coalesce(c."ImpTotal", 0) * coalesce(c."CambioB", 1) AS "ImpTotal"
      FROM "tbFacturaCompraCabecera" c
      LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = c."IDProveedor";

-- The invoice lines in currency A (B), with the article's classification, the order and delivery
-- note they come from and the project work they are for.
CREATE VIEW "VFrmEstadisticaFCDetalladaA" AS
    SELECT l."IDLineaFactura", l."IDFactura", c."NFactura", c."IDContador", c."FechaFactura", c."IDProveedor", p."DescProveedor",
           coalesce(p."EmpresaGrupo", false) AS "EmpresaGrupo", c."IDCentroGestion", l."IDArticulo", l."DescArticulo", a."IDTipo", a."IDFamilia",
           l."Cantidad", l."Precio", coalesce(l."ImporteA", l."Importe") AS "Importe", l."IDAlbaran", al."IDPedido",
           l."IDObra", l."IDTrabajo", t."DescTrabajo"
      FROM "tbFacturaCompraLinea" l
      JOIN "tbFacturaCompraCabecera" c ON c."IDFactura" = l."IDFactura"
      LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = c."IDProveedor"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo"
      LEFT JOIN "tbAlbaranCompraLinea" al ON al."IDLineaAlbaran" = l."IDLineaAlbaran"
      LEFT JOIN "tbObraTrabajo" t ON t."IDTrabajo" = l."IDTrabajo";
CREATE VIEW "VFrmEstadisticaFCDetalladaB" AS
    SELECT l."IDLineaFactura", l."IDFactura", c."NFactura", c."IDContador", c."FechaFactura", c."IDProveedor", p."DescProveedor",
           coalesce(p."EmpresaGrupo", false) AS "EmpresaGrupo", c."IDCentroGestion", l."IDArticulo", l."DescArticulo", a."IDTipo", a."IDFamilia",
           l."Cantidad", l."Precio", coalesce(l."ImporteB", l."Importe") AS "Importe", l."IDAlbaran", al."IDPedido",
           l."IDObra", l."IDTrabajo", t."DescTrabajo"
      FROM "tbFacturaCompraLinea" l
      JOIN "tbFacturaCompraCabecera" c ON c."IDFactura" = l."IDFactura"
      LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = c."IDProveedor"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo"
      LEFT JOIN "tbAlbaranCompraLinea" al ON al."IDLineaAlbaran" = l."IDLineaAlbaran"
      LEFT JOIN "tbObraTrabajo" t ON t."IDTrabajo" = l."IDTrabajo";

-- The invoice lines with their quantity in a second unit of the article (IDUDMedidaB: CantidadU).
CREATE VIEW "vfrmEstadisticaFCUnidad" AS
    SELECT l."IDLineaFactura", l."IDFactura", c."NFactura", c."FechaFactura", c."IDProveedor", p."DescProveedor", c."IDCentroGestion",
           l."IDArticulo", l."DescArticulo", a."IDTipo", a."IDFamilia", l."Cantidad", l."Precio", a."IDUDInterna" AS "IdUdMedida",
           ua."DescUdMedida", ab."IDUdMedidaB" AS "IDUDMedidaB", ub."DescUdMedida" AS "DescUdMedidaB",
           l."Cantidad" * coalesce(ab."Factor", 1) AS "CantidadU", coalesce(l."ImporteA", l."Importe") AS "Importe"
      FROM "tbFacturaCompraLinea" l
      JOIN "tbFacturaCompraCabecera" c ON c."IDFactura" = l."IDFactura"
      LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = c."IDProveedor"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo"
      LEFT JOIN "tbArticuloUnidadAB" ab ON ab."IDArticulo" = l."IDArticulo" AND ab."IDUdMedidaA" = a."IDUDInterna"
      LEFT JOIN "tbMaestroUdMedida" ua ON ua."IDUdMedida" = a."IDUDInterna"
      LEFT JOIN "tbMaestroUdMedida" ub ON ub."IDUdMedida" = ab."IDUdMedidaB";

-- The received delivery note lines in currency A (B), with the article's classification, the
-- order and project they are for and their lot.
CREATE VIEW "VFrmEstadisticaACDetalladaA" AS
    SELECT l."IDLineaAlbaran", l."IDAlbaran", c."NAlbaran", c."FechaAlbaran", c."IDProveedor", p."DescProveedor",
           coalesce(p."EmpresaGrupo", false) AS "EmpresaGrupo", l."IDArticulo", l."DescArticulo", a."IDTipo", a."IDFamilia",
           l."QServida", l."Precio", coalesce(l."ImporteA", l."Importe") AS "Importe", l."IDPedido", l."IDObra", l."Lote"
      FROM "tbAlbaranCompraLinea" l
      JOIN "tbAlbaranCompraCabecera" c ON c."IDAlbaran" = l."IDAlbaran"
      LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = c."IDProveedor"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo";
CREATE VIEW "VFrmEstadisticaACDetalladaB" AS
    SELECT l."IDLineaAlbaran", l."IDAlbaran", c."NAlbaran", c."FechaAlbaran", c."IDProveedor", p."DescProveedor",
           coalesce(p."EmpresaGrupo", false) AS "EmpresaGrupo", l."IDArticulo", l."DescArticulo", a."IDTipo", a."IDFamilia",
           l."QServida", l."Precio", coalesce(l."ImporteB", l."Importe") AS "Importe", l."IDPedido", l."IDObra", l."Lote"
      FROM "tbAlbaranCompraLinea" l
      JOIN "tbAlbaranCompraCabecera" c ON c."IDAlbaran" = l."IDAlbaran"
      LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = c."IDProveedor"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo";
-- The same lines, one row per lot they came in (tbAlbaranCompraLote: its location and quantity, the
-- line's amount shared by the lots' quantities), with the line's discounts.
CREATE VIEW "VFrmEstadisticaACDetalladaLoteA" AS
    SELECT d."IDLineaAlbaran", d."IDAlbaran", d."NAlbaran", d."FechaAlbaran", d."IDProveedor", d."DescProveedor", d."EmpresaGrupo",
           d."IDArticulo", d."DescArticulo", d."IDTipo", d."IDFamilia", d."QServida", d."Precio", l."Dto1", l."Dto2", l."Dto3",
           CASE WHEN lt."IDLineaLote" IS NULL OR coalesce(d."QServida", 0) = 0 THEN d."Importe" ELSE d."Importe" * lt."Cantidad" / d."QServida" END AS "Importe",
           d."IDPedido", d."IDObra", coalesce(lt."Lote", d."Lote") AS "Lote", lt."Ubicacion" AS "LoteUbicacion",
           coalesce(lt."Cantidad", d."QServida") AS "QLote"
      FROM "VFrmEstadisticaACDetalladaA" d
      JOIN "tbAlbaranCompraLinea" l ON l."IDLineaAlbaran" = d."IDLineaAlbaran"
      LEFT JOIN "tbAlbaranCompraLote" lt ON lt."IDLineaAlbaran" = d."IDLineaAlbaran";
CREATE VIEW "VFrmEstadisticaACDetalladaLoteB" AS
    SELECT d."IDLineaAlbaran", d."IDAlbaran", d."NAlbaran", d."FechaAlbaran", d."IDProveedor", d."DescProveedor", d."EmpresaGrupo",
           d."IDArticulo", d."DescArticulo", d."IDTipo", d."IDFamilia", d."QServida", d."Precio", l."Dto1", l."Dto2", l."Dto3",
           CASE WHEN lt."IDLineaLote" IS NULL OR coalesce(d."QServida", 0) = 0 THEN d."Importe" ELSE d."Importe" * lt."Cantidad" / d."QServida" END AS "Importe",
           d."IDPedido", d."IDObra", coalesce(lt."Lote", d."Lote") AS "Lote", lt."Ubicacion" AS "LoteUbicacion",
           coalesce(lt."Cantidad", d."QServida") AS "QLote"
      FROM "VFrmEstadisticaACDetalladaB" d
      JOIN "tbAlbaranCompraLinea" l ON l."IDLineaAlbaran" = d."IDLineaAlbaran"
      LEFT JOIN "tbAlbaranCompraLote" lt ON lt."IDLineaAlbaran" = d."IDLineaAlbaran";

-- What was invoiced of each article, line by line, in its month (SEnero .. SDiciembre, STotal: the
-- quantities; SImporteA, SImporteB: the amounts), with the fields it is filtered and grouped by.
CREATE VIEW "VFrmEstadisticaArtFactCompraA" AS
    SELECT l."IDArticulo", l."DescArticulo", a."IDTipo", a."IDFamilia", c."IDProveedor", c."FechaFactura",
           c."FechaFactura" AS "MFechaFactura", a."IDTipo" AS "MIDTipo", a."IDFamilia" AS "MIDFamilia",
           l."IDArticulo" AS "MIdArticulo2", c."IDProveedor" AS "MIDProveedor",
           CASE WHEN extract(month FROM c."FechaFactura") = 1 THEN l."Cantidad" ELSE 0 END AS "SEnero",
           CASE WHEN extract(month FROM c."FechaFactura") = 2 THEN l."Cantidad" ELSE 0 END AS "SFebrero",
           CASE WHEN extract(month FROM c."FechaFactura") = 3 THEN l."Cantidad" ELSE 0 END AS "SMarzo",
           CASE WHEN extract(month FROM c."FechaFactura") = 4 THEN l."Cantidad" ELSE 0 END AS "SAbril",
           CASE WHEN extract(month FROM c."FechaFactura") = 5 THEN l."Cantidad" ELSE 0 END AS "SMayo",
           CASE WHEN extract(month FROM c."FechaFactura") = 6 THEN l."Cantidad" ELSE 0 END AS "SJunio",
           CASE WHEN extract(month FROM c."FechaFactura") = 7 THEN l."Cantidad" ELSE 0 END AS "SJulio",
           CASE WHEN extract(month FROM c."FechaFactura") = 8 THEN l."Cantidad" ELSE 0 END AS "SAgosto",
           CASE WHEN extract(month FROM c."FechaFactura") = 9 THEN l."Cantidad" ELSE 0 END AS "SSeptiembre",
           CASE WHEN extract(month FROM c."FechaFactura") = 10 THEN l."Cantidad" ELSE 0 END AS "SOctubre",
           CASE WHEN extract(month FROM c."FechaFactura") = 11 THEN l."Cantidad" ELSE 0 END AS "SNoviembre",
           CASE WHEN extract(month FROM c."FechaFactura") = 12 THEN l."Cantidad" ELSE 0 END AS "SDiciembre",
           l."Cantidad" AS "STotal", coalesce(l."ImporteA", l."Importe") AS "SImporteA", coalesce(l."ImporteB", l."Importe") AS "SImporteB"
      FROM "tbFacturaCompraLinea" l
      JOIN "tbFacturaCompraCabecera" c ON c."IDFactura" = l."IDFactura"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo";
-- What each supplier invoiced of each article, by invoice date, in currency A.
CREATE VIEW "VFrmEstadisticaClteFactCompraA" AS
    SELECT c."IDProveedor", p."DescProveedor", p."IDZona", p."IDPais", l."IDArticulo", a."IDTipo", a."IDFamilia", c."FechaFactura",
           sum(l."Cantidad") AS "Cantidad", sum(coalesce(l."ImporteA", l."Importe")) AS "Importe"
      FROM "tbFacturaCompraLinea" l
      JOIN "tbFacturaCompraCabecera" c ON c."IDFactura" = l."IDFactura"
      LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = c."IDProveedor"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo"
     GROUP BY c."IDProveedor", p."DescProveedor", p."IDZona", p."IDPais", l."IDArticulo", a."IDTipo", a."IDFamilia", c."FechaFactura";
