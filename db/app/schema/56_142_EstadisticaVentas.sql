-- 142 EstadisticaVentas: the sales statistics (invoices by header and by line, by article, by customer
-- and by unit; delivery notes by header and by line, with their lots) in currency A or B, and the sales
-- invoices' declaration marks (ActFacVen: 347, 349, 349 services, triangular operation). Numbered 56 so
-- it loads after the sales parts that declare and extend the documents' tables.
ALTER TABLE "tbAlbaranVentaLinea" ADD COLUMN IF NOT EXISTS "IDObra" integer;
ALTER TABLE "tbAlbaranVentaLinea" ADD COLUMN IF NOT EXISTS "IDTrabajo" integer;
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "DescTrabajo" varchar(300);

-- The invoices whose marks are changed, with the customer's market, country and zone.
CREATE OR REPLACE VIEW "vFrmActualizarFacturaVenta" AS
    SELECT c."IDFactura", c."NFactura", c."IDContador", c."FechaFactura", c."IDCliente", cl."DescCliente",
           cl."IDMercado", cl."IDPais", cl."IDZona", c."Estado", CAST(coalesce(c."Estado", 0) = 1 AS boolean) AS "Contabilizado",
           coalesce(c."Enviar347", true) AS "Enviar347", coalesce(c."Enviar349", false) AS "Enviar349",
           coalesce(c."SectorServicios", false) AS "Servicios349", coalesce(c."OperacionTriangular", false) AS "OpeTriangular",
           c."BaseImponible", c."ImpTotal"
      FROM "tbFacturaVentaCabecera" c
      LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente";

CREATE OR REPLACE VIEW "VFrmEstadisticaFacturaVentaA" AS
    SELECT c."IDFactura", c."NFactura", c."IDContador", CAST('FacturaVentaCabecera' AS varchar(50)) AS "Entidad", c."FechaFactura",
           c."IDCliente", cl."DescCliente", cl."IDGrupoCliente", cl."IDMercado", cl."IDZona", cl."IDPais",
           coalesce(cl."EmpresaGrupo", false) AS "EmpresaGrupo", c."Estado", c."IDMoneda", c."IDCentroGestion",
           coalesce((SELECT sum(coalesce(l."ImporteA", l."Importe")) FROM "tbFacturaVentaLinea" l WHERE l."IDFactura" = c."IDFactura"), 0) AS "ImpLineas",
           coalesce(c."ImpLineas", 0) * coalesce(c."DtoFactura", 0) / 100 * coalesce(c."CambioA", 1) AS "ImpDtoFactura",
           coalesce(c."ImpLineas", 0) * coalesce(c."DtoProntoPago", 0) / 100 * coalesce(c."CambioA", 1) AS "ImpDpp",
           coalesce(c."BaseImponible", 0) * coalesce(c."CambioA", 1) AS "BaseImponible",
           coalesce(c."ImpIva", 0) * coalesce(c."CambioA", 1) AS "ImpIva",
           coalesce(c."ImpTotal", 0) * coalesce(c."CambioA", 1) AS "ImpTotal"
      FROM "tbFacturaVentaCabecera" c
      LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente";

CREATE OR REPLACE VIEW "VFrmEstadisticaFacturaVentaB" AS
    SELECT c."IDFactura", c."NFactura", c."IDContador", CAST('FacturaVentaCabecera' AS varchar(50)) AS "Entidad", c."FechaFactura",
           c."IDCliente", cl."DescCliente", cl."IDGrupoCliente", cl."IDMercado", cl."IDZona", cl."IDPais",
           coalesce(cl."EmpresaGrupo", false) AS "EmpresaGrupo", c."Estado", c."IDMoneda", c."IDCentroGestion",
           coalesce((SELECT sum(coalesce(l."ImporteB", l."Importe")) FROM "tbFacturaVentaLinea" l WHERE l."IDFactura" = c."IDFactura"), 0) AS "ImpLineas",
           coalesce(c."ImpLineas", 0) * coalesce(c."DtoFactura", 0) / 100 * coalesce(c."CambioB", 1) AS "ImpDtoFactura",
           coalesce(c."ImpLineas", 0) * coalesce(c."DtoProntoPago", 0) / 100 * coalesce(c."CambioB", 1) AS "ImpDpp",
           coalesce(c."BaseImponible", 0) * coalesce(c."CambioB", 1) AS "BaseImponible",
           coalesce(c."ImpIva", 0) * coalesce(c."CambioB", 1) AS "ImpIva",
           coalesce(c."ImpTotal", 0) * coalesce(c."CambioB", 1) AS "ImpTotal"
      FROM "tbFacturaVentaCabecera" c
      LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente";

CREATE OR REPLACE VIEW "VFrmEstadisticaFVDetalladaA" AS
    SELECT l."IDLineaFactura", l."IDFactura", c."NFactura", c."IDContador", c."FechaFactura", c."IDCliente", cl."DescCliente",
           cl."IDGrupoCliente", coalesce(cl."EmpresaGrupo", false) AS "EmpresaGrupo", c."IDCentroGestion", l."IDArticulo", l."DescArticulo",
           a."IDTipo", a."IDFamilia", l."Cantidad", l."Precio", coalesce(l."ImporteA", l."Importe") AS "Importe", coalesce(l."ImporteA", l."Importe") AS "ImporteTotal", l."IDAlbaran",
           l."IDPedido", l."IDObra", l."IDTrabajo", t."DescTrabajo"
      FROM "tbFacturaVentaLinea" l
      JOIN "tbFacturaVentaCabecera" c ON c."IDFactura" = l."IDFactura"
      LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo"
      LEFT JOIN "tbObraTrabajo" t ON t."IDTrabajo" = l."IDTrabajo";

CREATE OR REPLACE VIEW "VFrmEstadisticaFVDetalladaB" AS
    SELECT l."IDLineaFactura", l."IDFactura", c."NFactura", c."IDContador", c."FechaFactura", c."IDCliente", cl."DescCliente",
           cl."IDGrupoCliente", coalesce(cl."EmpresaGrupo", false) AS "EmpresaGrupo", c."IDCentroGestion", l."IDArticulo", l."DescArticulo",
           a."IDTipo", a."IDFamilia", l."Cantidad", l."Precio", coalesce(l."ImporteB", l."Importe") AS "Importe", coalesce(l."ImporteB", l."Importe") AS "ImporteTotal", l."IDAlbaran",
           l."IDPedido", l."IDObra", l."IDTrabajo", t."DescTrabajo"
      FROM "tbFacturaVentaLinea" l
      JOIN "tbFacturaVentaCabecera" c ON c."IDFactura" = l."IDFactura"
      LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo"
      LEFT JOIN "tbObraTrabajo" t ON t."IDTrabajo" = l."IDTrabajo";

-- The invoice lines with their quantity in a second unit of the article (IDUDMedidaB: CantidadU).
CREATE OR REPLACE VIEW "vCtlCIFVUnidad" AS
    SELECT l."IDLineaFactura", l."IDFactura", c."NFactura", c."FechaFactura", c."IDCliente", cl."DescCliente", cl."IDGrupoCliente",
           c."IDCentroGestion", l."IDArticulo", l."DescArticulo", a."IDTipo", a."IDFamilia", l."Cantidad", l."Precio",
           a."IDUDInterna" AS "IdUdMedida", ua."DescUdMedida", ab."IDUdMedidaB" AS "IDUDMedidaB", ub."DescUdMedida" AS "DescUdMedidaB",
           l."Cantidad" * coalesce(ab."Factor", 1) AS "CantidadU", coalesce(l."ImporteA", l."Importe") AS "Importe"
      FROM "tbFacturaVentaLinea" l
      JOIN "tbFacturaVentaCabecera" c ON c."IDFactura" = l."IDFactura"
      LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo"
      LEFT JOIN "tbArticuloUnidadAB" ab ON ab."IDArticulo" = l."IDArticulo" AND ab."IDUdMedidaA" = a."IDUDInterna"
      LEFT JOIN "tbMaestroUdMedida" ua ON ua."IDUdMedida" = a."IDUDInterna"
      LEFT JOIN "tbMaestroUdMedida" ub ON ub."IDUdMedida" = ab."IDUdMedidaB";

-- The delivery note lines in currency A (B), with the note's type (invoiceable or not), the
-- article's classification, the line's discounts, the note's discount amount (ImpDtoA, under that
-- name in currency B too, as the amounts), the order, project and work they are for and their lot;
-- by lot (Lote): one row for each lot of the line, with its location and quantity, the line's amounts
-- shared by the lots' quantities.

CREATE OR REPLACE VIEW "VFrmEstadisticaAVDetalladaA" AS
    SELECT l."IDLineaAlbaran", l."IDAlbaran", c."NAlbaran", c."FechaAlbaran", c."IDCliente", cl."DescCliente",
           cl."IDGrupoCliente" AS "IDClienteGrupo", coalesce(cl."EmpresaGrupo", false) AS "EmpresaGrupo", c."IDTipoAlbaran",
           coalesce(ta."Facturable", true) AS "Facturable", l."IDArticulo", l."DescArticulo", a."IDTipo", a."IDFamilia",
           l."QServida", l."Precio", l."Dto1", l."Dto2", l."Dto3", coalesce(l."ImporteA", l."Importe") AS "Importe",
           coalesce(c."ImpDtoA", c."ImpDto", 0) AS "ImpDtoA", coalesce(l."ImporteA", l."Importe") AS "ImporteTotal",
           l."IDPedido", l."IDObra", o."NObra", l."IDTrabajo", t."CodTrabajo", l."Lote"
      FROM "tbAlbaranVentaLinea" l
      JOIN "tbAlbaranVentaCabecera" c ON c."IDAlbaran" = l."IDAlbaran"
      LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente"
      LEFT JOIN "tbMaestroTipoAlbaran" ta ON ta."IDTipoAlbaran" = c."IDTipoAlbaran"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo"
      LEFT JOIN "tbObraCabecera" o ON o."IDObra" = l."IDObra"
      LEFT JOIN "tbObraTrabajo" t ON t."IDTrabajo" = l."IDTrabajo";
CREATE OR REPLACE VIEW "VFrmEstadisticaAVDetalladaLoteA" AS
    SELECT d."IDLineaAlbaran", d."IDAlbaran", d."NAlbaran", d."FechaAlbaran", d."IDCliente", d."DescCliente", d."IDClienteGrupo",
           d."EmpresaGrupo", d."IDTipoAlbaran", d."Facturable", d."IDArticulo", d."DescArticulo", d."IDTipo", d."IDFamilia",
           d."QServida", d."Precio", d."Dto1", d."Dto2", d."Dto3",
           CASE WHEN lo."IDLineaLote" IS NULL OR coalesce(d."QServida", 0) = 0 THEN d."Importe" ELSE d."Importe" * lo."Cantidad" / d."QServida" END AS "Importe",
           d."ImpDtoA",
           CASE WHEN lo."IDLineaLote" IS NULL OR coalesce(d."QServida", 0) = 0 THEN d."ImporteTotal" ELSE d."ImporteTotal" * lo."Cantidad" / d."QServida" END AS "ImporteTotal",
           d."IDPedido", d."IDObra", d."NObra", d."IDTrabajo", d."CodTrabajo",
           coalesce(lo."Lote", d."Lote") AS "Lote", lo."Ubicacion" AS "LoteUbicacion", lo."Cantidad" AS "QLote"
      FROM "VFrmEstadisticaAVDetalladaA" d
      LEFT JOIN "tbAlbaranVentaLote" lo ON lo."IDLineaAlbaran" = d."IDLineaAlbaran";

CREATE OR REPLACE VIEW "VFrmEstadisticaAVDetalladaB" AS
    SELECT l."IDLineaAlbaran", l."IDAlbaran", c."NAlbaran", c."FechaAlbaran", c."IDCliente", cl."DescCliente",
           cl."IDGrupoCliente" AS "IDClienteGrupo", coalesce(cl."EmpresaGrupo", false) AS "EmpresaGrupo", c."IDTipoAlbaran",
           coalesce(ta."Facturable", true) AS "Facturable", l."IDArticulo", l."DescArticulo", a."IDTipo", a."IDFamilia",
           l."QServida", l."Precio", l."Dto1", l."Dto2", l."Dto3", coalesce(l."ImporteB", l."Importe") AS "Importe",
           coalesce(c."ImpDtoB", c."ImpDto", 0) AS "ImpDtoA", coalesce(l."ImporteB", l."Importe") AS "ImporteTotal",
           l."IDPedido", l."IDObra", o."NObra", l."IDTrabajo", t."CodTrabajo", l."Lote"
      FROM "tbAlbaranVentaLinea" l
      JOIN "tbAlbaranVentaCabecera" c ON c."IDAlbaran" = l."IDAlbaran"
      LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente"
      LEFT JOIN "tbMaestroTipoAlbaran" ta ON ta."IDTipoAlbaran" = c."IDTipoAlbaran"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo"
      LEFT JOIN "tbObraCabecera" o ON o."IDObra" = l."IDObra"
      LEFT JOIN "tbObraTrabajo" t ON t."IDTrabajo" = l."IDTrabajo";
CREATE OR REPLACE VIEW "VFrmEstadisticaAVDetalladaLoteB" AS
    SELECT d."IDLineaAlbaran", d."IDAlbaran", d."NAlbaran", d."FechaAlbaran", d."IDCliente", d."DescCliente", d."IDClienteGrupo",
           d."EmpresaGrupo", d."IDTipoAlbaran", d."Facturable", d."IDArticulo", d."DescArticulo", d."IDTipo", d."IDFamilia",
           d."QServida", d."Precio", d."Dto1", d."Dto2", d."Dto3",
           CASE WHEN lo."IDLineaLote" IS NULL OR coalesce(d."QServida", 0) = 0 THEN d."Importe" ELSE d."Importe" * lo."Cantidad" / d."QServida" END AS "Importe",
           d."ImpDtoA",
           CASE WHEN lo."IDLineaLote" IS NULL OR coalesce(d."QServida", 0) = 0 THEN d."ImporteTotal" ELSE d."ImporteTotal" * lo."Cantidad" / d."QServida" END AS "ImporteTotal",
           d."IDPedido", d."IDObra", d."NObra", d."IDTrabajo", d."CodTrabajo",
           coalesce(lo."Lote", d."Lote") AS "Lote", lo."Ubicacion" AS "LoteUbicacion", lo."Cantidad" AS "QLote"
      FROM "VFrmEstadisticaAVDetalladaB" d
      LEFT JOIN "tbAlbaranVentaLote" lo ON lo."IDLineaAlbaran" = d."IDLineaAlbaran";

-- The delivery notes, their amounts in currency A (B), with the customer's classification and the
-- note's type.
CREATE OR REPLACE VIEW "VFrmEstadisticaAlbaranVentaA" AS
    SELECT c."IDAlbaran", c."NAlbaran", c."IDContador", c."FechaAlbaran", c."IDCliente", cl."DescCliente",
           cl."IDGrupoCliente" AS "IDClienteGrupo", cl."IDTipoCliente", cl."IDMercado", cl."IDZona", cl."IDPais",
           coalesce(cl."EmpresaGrupo", false) AS "EmpresaGrupo", c."Estado", c."IDTipoAlbaran", coalesce(ta."Facturable", true) AS "Facturable",
           coalesce(c."ImpLineasA", c."ImpLineas", 0) AS "Importe", coalesce(c."ImpDtoA", c."ImpDto", 0) AS "ImpDtoAlbaran",
           coalesce(c."BaseImponibleA", c."BaseImponible", 0) AS "BaseImponible", coalesce(c."ImpIvaA", c."ImpIva", 0) AS "ImpIva",
           coalesce(c."ImpTotalA", c."ImpTotal", 0) AS "ImpTotal"
      FROM "tbAlbaranVentaCabecera" c
      LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente"
      LEFT JOIN "tbMaestroTipoAlbaran" ta ON ta."IDTipoAlbaran" = c."IDTipoAlbaran";
CREATE OR REPLACE VIEW "VFrmEstadisticaAlbaranVentaB" AS
    SELECT c."IDAlbaran", c."NAlbaran", c."IDContador", c."FechaAlbaran", c."IDCliente", cl."DescCliente",
           cl."IDGrupoCliente" AS "IDClienteGrupo", cl."IDTipoCliente", cl."IDMercado", cl."IDZona", cl."IDPais",
           coalesce(cl."EmpresaGrupo", false) AS "EmpresaGrupo", c."Estado", c."IDTipoAlbaran", coalesce(ta."Facturable", true) AS "Facturable",
           coalesce(c."ImpLineasB", c."ImpLineas", 0) AS "Importe", coalesce(c."ImpDtoB", c."ImpDto", 0) AS "ImpDtoAlbaran",
           coalesce(c."BaseImponibleB", c."BaseImponible", 0) AS "BaseImponible", coalesce(c."ImpIvaB", c."ImpIva", 0) AS "ImpIva",
           coalesce(c."ImpTotalB", c."ImpTotal", 0) AS "ImpTotal"
      FROM "tbAlbaranVentaCabecera" c
      LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente"
      LEFT JOIN "tbMaestroTipoAlbaran" ta ON ta."IDTipoAlbaran" = c."IDTipoAlbaran";

-- What was invoiced of each article, line by line, in its month (SEnero .. SDiciembre, STotal: the
-- quantities; SImporteA, SImporteB: the amounts), with the fields it is filtered and grouped by.
CREATE OR REPLACE VIEW "VFrmEstadisticaArtFactVentaA" AS
    SELECT l."IDArticulo", l."DescArticulo", a."IDTipo", a."IDFamilia", c."IDCliente", c."FechaFactura",
           c."FechaFactura" AS "MFechaFactura", a."IDTipo" AS "MIDTipo", a."IDFamilia" AS "MIDFamilia",
           l."IDArticulo" AS "MIdArticulo2", c."IDCliente" AS "MIDCliente",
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
           l."Cantidad" AS "STotal", coalesce(l."ImporteA", l."Importe") AS "SImporte", coalesce(l."ImporteA", l."Importe") AS "SImporteA",
           coalesce(l."ImporteB", l."Importe") AS "SImporteB"
      FROM "tbFacturaVentaLinea" l
      JOIN "tbFacturaVentaCabecera" c ON c."IDFactura" = l."IDFactura"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo";
-- What each customer was invoiced, line by line, in its month in currency A (SEnero .. SDiciembre, STotal;
-- SImpTotalA, SImpTotalB: the amount in each currency), with the fields it is filtered by under the names
-- of the screen's layout (MFechaFactura, MIDTipo, ...).
CREATE OR REPLACE VIEW "VFrmEstadisticaClteFactVentaA" AS
    SELECT c."IDCliente", cl."RazonSocial", c."FechaFactura" AS "MFechaFactura", a."IDTipo" AS "MIDTipo", a."IDFamilia" AS "MIDFamilia",
           l."IDArticulo" AS "MIdArticulo", l."IDArticulo" AS "MIDArticulo2", c."IDCliente" AS "MIdCliente2",
           CASE WHEN extract(month FROM c."FechaFactura") = 1 THEN coalesce(l."ImporteA", l."Importe") ELSE 0 END AS "SEnero",
           CASE WHEN extract(month FROM c."FechaFactura") = 2 THEN coalesce(l."ImporteA", l."Importe") ELSE 0 END AS "SFebrero",
           CASE WHEN extract(month FROM c."FechaFactura") = 3 THEN coalesce(l."ImporteA", l."Importe") ELSE 0 END AS "SMarzo",
           CASE WHEN extract(month FROM c."FechaFactura") = 4 THEN coalesce(l."ImporteA", l."Importe") ELSE 0 END AS "SAbril",
           CASE WHEN extract(month FROM c."FechaFactura") = 5 THEN coalesce(l."ImporteA", l."Importe") ELSE 0 END AS "SMayo",
           CASE WHEN extract(month FROM c."FechaFactura") = 6 THEN coalesce(l."ImporteA", l."Importe") ELSE 0 END AS "SJunio",
           CASE WHEN extract(month FROM c."FechaFactura") = 7 THEN coalesce(l."ImporteA", l."Importe") ELSE 0 END AS "SJulio",
           CASE WHEN extract(month FROM c."FechaFactura") = 8 THEN coalesce(l."ImporteA", l."Importe") ELSE 0 END AS "SAgosto",
           CASE WHEN extract(month FROM c."FechaFactura") = 9 THEN coalesce(l."ImporteA", l."Importe") ELSE 0 END AS "SSeptiembre",
           CASE WHEN extract(month FROM c."FechaFactura") = 10 THEN coalesce(l."ImporteA", l."Importe") ELSE 0 END AS "SOctubre",
           CASE WHEN extract(month FROM c."FechaFactura") = 11 THEN coalesce(l."ImporteA", l."Importe") ELSE 0 END AS "SNoviembre",
           CASE WHEN extract(month FROM c."FechaFactura") = 12 THEN coalesce(l."ImporteA", l."Importe") ELSE 0 END AS "SDiciembre",
           coalesce(l."ImporteA", l."Importe") AS "STotal", coalesce(l."ImporteA", l."Importe") AS "SImpTotalA",
           coalesce(l."ImporteB", l."Importe") AS "SImpTotalB"
      FROM "tbFacturaVentaLinea" l
      JOIN "tbFacturaVentaCabecera" c ON c."IDFactura" = l."IDFactura"
      LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo";
