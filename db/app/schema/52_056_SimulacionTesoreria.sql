-- 056 SimulacionTesoreria: what the treasury simulation reads (Negocio's SimulacionTesoreria) and
-- the screens that adjust the pending collections and payments (CIAjustarCobros, CIAjustarPagos).
-- 52_: after 50_073 (collections, payments) and 51_015 (the invoices' tax bases).

-- The kinds of collection and payment, and the kind a collection or payment is of.
CREATE TABLE IF NOT EXISTS "tbMaestroTipoCobro" (
    "IDTipoCobro" integer NOT NULL PRIMARY KEY, "DescTipo" varchar(100),
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50));
CREATE TABLE IF NOT EXISTS "tbMaestroTipoPago" (
    "IDTipoPago" integer NOT NULL PRIMARY KEY, "DescTipo" varchar(100),
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50));
ALTER TABLE "tbCobro" ADD COLUMN IF NOT EXISTS "IDTipoCobro" integer;
ALTER TABLE "tbPago" ADD COLUMN IF NOT EXISTS "IDTipoPago" integer, ADD COLUMN IF NOT EXISTS "IDTipoClasif" varchar(10);

-- Periodic collections and payments: ImpVencimiento every Periodicidad months from FechaInicio
-- until FechaFin (none: no end).
ALTER TABLE "tbPagoPeriodico" ADD COLUMN IF NOT EXISTS "FechaInicio" timestamp, ADD COLUMN IF NOT EXISTS "FechaFin" timestamp,
    ADD COLUMN IF NOT EXISTS "Periodicidad" integer DEFAULT 1, ADD COLUMN IF NOT EXISTS "IDBancoPropio" varchar(10),
    ADD COLUMN IF NOT EXISTS "IDFormaPago" varchar(10);
CREATE TABLE IF NOT EXISTS "tbCobroPeriodico" (
    "IDCobroPeriodico" integer NOT NULL PRIMARY KEY,
    "IDCliente" varchar(25),
    "DescCobroPeriodico" varchar(100),
    "CContable" varchar(25),
    "ImpVencimiento" double precision DEFAULT 0,
    "FechaInicio" timestamp,
    "FechaFin" timestamp,
    "Periodicidad" integer DEFAULT 1,
    "IDBancoPropio" varchar(10),
    "IDFormaPago" varchar(10),
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50)
);

-- The items the simulation reads, by kind (enumSimulacionTesoreria): pending collections (0) and
-- payments (1); sales (2) and purchase (3) invoices not posted; sales (4) and purchase (5) delivery
-- notes not invoiced; sales (6) and purchase (7) orders not served. Importe in currency A, positive
-- what comes in, negative what goes out; Fecha when it is expected.
CREATE OR REPLACE VIEW "vNegSimulacionTesoreria" AS
    SELECT 0 AS "EnumTipoDocumento", c."IDCobro" AS "IDOrigen", c."NFactura" AS "NDocumento", c."IDCliente" AS "IDClienteProveedor",
           cl."DescCliente" AS "DescClienteProveedor", c."FechaVencimiento" AS "Fecha", c."ImpVencimientoA" AS "Importe",
           c."IDBancoPropio", c."IDFormaPago" AS "FormaPago", c."IDTipoCobro" AS "IDTipoCobroPago", c."Situacion"
      FROM "tbCobro" c LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente"
     WHERE c."Situacion" = 0
    UNION ALL
    SELECT 1, p."IDPago", p."NFactura", p."IDProveedor", pr."DescProveedor", p."FechaVencimiento", -p."ImpVencimientoA",
           p."IDBancoPropio", p."IDFormaPago", p."IDTipoPago", p."Situacion"
      FROM "tbPago" p LEFT JOIN "tbMaestroProveedor" pr ON pr."IDProveedor" = p."IDProveedor"
     WHERE p."Situacion" = 0
    UNION ALL
    SELECT 2, f."IDFactura", f."NFactura", f."IDCliente", cl."DescCliente", f."FechaFactura",
           (SELECT SUM(b."BaseImponibleA" + b."ImpIvaA" + b."ImpREA") FROM "tbFacturaVentaBaseImponible" b WHERE b."IDFactura" = f."IDFactura"),
           NULL, NULL, NULL, NULL
      FROM "tbFacturaVentaCabecera" f LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = f."IDCliente"
     WHERE f."NAsiento" IS NULL
    UNION ALL
    SELECT 3, f."IDFactura", f."NFactura", f."IDProveedor", pr."DescProveedor", f."FechaFactura",
           -(SELECT SUM(b."BaseImponibleA" + b."ImpIvaA" + b."ImpREA") FROM "tbFacturaCompraBaseImponible" b WHERE b."IDFactura" = f."IDFactura"),
           NULL, NULL, NULL, NULL
      FROM "tbFacturaCompraCabecera" f LEFT JOIN "tbMaestroProveedor" pr ON pr."IDProveedor" = f."IDProveedor"
     WHERE f."NAsiento" IS NULL
    UNION ALL
    SELECT 4, a."IDAlbaran", a."NAlbaran", a."IDCliente", cl."DescCliente", a."FechaAlbaran", SUM(l."ImporteA"),
           a."IDBancoPropio", NULL, NULL, NULL
      FROM "tbAlbaranVentaCabecera" a JOIN "tbAlbaranVentaLinea" l ON l."IDAlbaran" = a."IDAlbaran"
      LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = a."IDCliente"
     WHERE COALESCE(l."EstadoFactura", 0) = 0
     GROUP BY a."IDAlbaran", a."NAlbaran", a."IDCliente", cl."DescCliente", a."FechaAlbaran", a."IDBancoPropio"
    UNION ALL
    SELECT 5, a."IDAlbaran", a."NAlbaran", a."IDProveedor", pr."DescProveedor", a."FechaAlbaran", -SUM(l."ImporteA"),
           NULL, NULL, NULL, NULL
      FROM "tbAlbaranCompraCabecera" a JOIN "tbAlbaranCompraLinea" l ON l."IDAlbaran" = a."IDAlbaran"
      LEFT JOIN "tbMaestroProveedor" pr ON pr."IDProveedor" = a."IDProveedor"
     WHERE COALESCE(l."EstadoFactura", 0) = 0
     GROUP BY a."IDAlbaran", a."NAlbaran", a."IDProveedor", pr."DescProveedor", a."FechaAlbaran"
    UNION ALL
    SELECT 6, pv."IDPedido", pv."NPedido", pv."IDCliente", cl."DescCliente", COALESCE(MIN(l."FechaEntrega"), pv."FechaPedido"),
           SUM(l."ImporteA" * (l."QPedida" - COALESCE(l."QServida", 0)) / l."QPedida"), pv."IDBancoPropio", pv."IDFormaPago", NULL, NULL
      FROM "tbPedidoVentaCabecera" pv JOIN "tbPedidoVentaLinea" l ON l."IDPedido" = pv."IDPedido"
      LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = pv."IDCliente"
     WHERE l."QPedida" > COALESCE(l."QServida", 0)
     GROUP BY pv."IDPedido", pv."NPedido", pv."IDCliente", cl."DescCliente", pv."FechaPedido", pv."IDBancoPropio", pv."IDFormaPago"
    UNION ALL
    SELECT 7, pc."IDPedido", pc."NPedido", pc."IDProveedor", pr."DescProveedor", COALESCE(MIN(l."FechaEntrega"), pc."FechaPedido"),
           -SUM(l."ImporteA" * (l."QPedida" - COALESCE(l."QServida", 0)) / l."QPedida"), NULL, NULL, NULL, NULL
      FROM "tbPedidoCompraCabecera" pc JOIN "tbPedidoCompraLinea" l ON l."IDPedido" = pc."IDPedido"
      LEFT JOIN "tbMaestroProveedor" pr ON pr."IDProveedor" = pc."IDProveedor"
     WHERE l."QPedida" > COALESCE(l."QServida", 0)
     GROUP BY pc."IDPedido", pc."NPedido", pc."IDProveedor", pr."DescProveedor", pc."FechaPedido";

-- The pending collections and payments as the adjusting screens list them (CIAjustarCobros,
-- CIAjustarPagos): Titulo is the customer's or supplier's name, Fecha the due date.
CREATE OR REPLACE VIEW "vFrmMntoAjustaCobros" AS
    SELECT c."IDCobro", c."NFactura", cl."DescCliente" AS "Titulo", c."IDCliente", c."IDTipoCobro" AS "IdTipoCobro",
           t."DescTipo", c."ImpVencimientoA", c."FechaVencimiento" AS "Fecha", c."Contabilizado", c."Situacion",
           NULL::uuid AS "IdPrograma", NULL::uuid AS "IdUsuario"
      FROM "tbCobro" c
      LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente"
      LEFT JOIN "tbMaestroTipoCobro" t ON t."IDTipoCobro" = c."IDTipoCobro"
     WHERE c."Situacion" = 0;
CREATE OR REPLACE VIEW "vFrmMntoAjustaPagos" AS
    SELECT p."IDPago", p."NFactura", pr."DescProveedor" AS "Titulo", p."IDProveedor", p."IDTipoPago" AS "IdTipoPago",
           t."DescTipo", p."ImpVencimientoA", p."FechaVencimiento" AS "Fecha", p."Contabilizado", p."IDTipoClasif", p."Situacion",
           NULL::uuid AS "IdPrograma", NULL::uuid AS "IdUsuario"
      FROM "tbPago" p
      LEFT JOIN "tbMaestroProveedor" pr ON pr."IDProveedor" = p."IDProveedor"
      LEFT JOIN "tbMaestroTipoPago" t ON t."IDTipoPago" = p."IDTipoPago"
     WHERE p."Situacion" = 0;
