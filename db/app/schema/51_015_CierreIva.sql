-- 015 CierreIva: the VAT close (CierreIva) reads the VAT of the purchase and sales invoices not yet
-- declared (vNegIvaSoportado, vNegIvaRepercutido: one row per invoice and VAT type, the amounts in
-- currency A), the last declaration made without accounting (vNegDeclaracionSinConta) and prints
-- the VAT books from vRptCIIVACompraLibroIVA / vRptCIIVAVentaLibroIVA; it stamps the declaration in
-- the invoices (073's sp_ActualizarFacturasCierre*) and renumbers the purchase invoices' VAT
-- register number (NFacturaIVA). Same conventions as 10_maestros.sql.

-- The VAT register number of a purchase invoice, and the cash-basis VAT scheme of an invoice (its
-- VAT is declared when paid: IVACaja).
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "NFacturaIVA" integer;
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "IVACaja" boolean DEFAULT false;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "IVACaja" boolean DEFAULT false;

-- The taxable bases of an invoice, one per VAT type (entities FacturaCompraBaseImponible,
-- FacturaVentaBaseImponible): base, VAT and equivalence surcharge (RE) in the invoice's currency
-- and in currency A; purchases also carry the VAT charged to oneself (reverse charge, not passed
-- on: ImpSinRepercutir) and the intra-community VAT (ImpIntrastat), both counted on both sides of
-- the close.
CREATE TABLE IF NOT EXISTS "tbFacturaCompraBaseImponible" (
    "IDFactura" integer NOT NULL,
    "IDTipoIva" varchar(10) NOT NULL,
    "BaseImponible" double precision DEFAULT 0,
    "BaseImponibleA" double precision DEFAULT 0,
    "Factor" double precision DEFAULT 0,
    "ImpIva" double precision DEFAULT 0,
    "ImpIvaA" double precision DEFAULT 0,
    "ImpRE" double precision DEFAULT 0,
    "ImpREA" double precision DEFAULT 0,
    "ImpSinRepercutirA" double precision DEFAULT 0,
    "ImpIntrastatA" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDFactura", "IDTipoIva")
);
CREATE TABLE IF NOT EXISTS "tbFacturaVentaBaseImponible" (
    "IDFactura" integer NOT NULL,
    "IDTipoIva" varchar(10) NOT NULL,
    "BaseImponible" double precision DEFAULT 0,
    "BaseImponibleA" double precision DEFAULT 0,
    "Factor" double precision DEFAULT 0,
    "ImpIva" double precision DEFAULT 0,
    "ImpIvaA" double precision DEFAULT 0,
    "ImpRE" double precision DEFAULT 0,
    "ImpREA" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDFactura", "IDTipoIva")
);

-- Input VAT (EjercicioContable.IvaSoportado): the invoice's declaration date is the one it is due
-- for (FechaParaDeclaracion), its invoice date when none was given.
CREATE OR REPLACE VIEW "vNegIvaSoportado" AS
    SELECT c."IDFactura", c."NFactura", c."IDEjercicio", c."IDProveedor",
           COALESCE(c."FechaParaDeclaracion", c."FechaFactura") AS "FechaParaDeclaracion",
           c."NDeclaracionIVA", c."AñoDeclaracionIVA", b."IDTipoIva",
           b."BaseImponibleA", b."ImpIvaA", b."ImpREA", b."ImpSinRepercutirA", b."ImpIntrastatA"
      FROM "tbFacturaCompraCabecera" c
      JOIN "tbFacturaCompraBaseImponible" b ON b."IDFactura" = c."IDFactura";

-- Output VAT (EjercicioContable.IvaRepercutido).
CREATE OR REPLACE VIEW "vNegIvaRepercutido" AS
    SELECT c."IDFactura", c."NFactura", c."IDEjercicio", c."IDCliente",
           COALESCE(c."FechaParaDeclaracion", c."FechaFactura") AS "FechaParaDeclaracion",
           c."NDeclaracionIVA", c."AñoDeclaracionIVA", b."IDTipoIva",
           b."BaseImponibleA", b."ImpIvaA", b."ImpREA"
      FROM "tbFacturaVentaCabecera" c
      JOIN "tbFacturaVentaBaseImponible" b ON b."IDFactura" = c."IDFactura";

-- The declarations made without accounting (CierreIva.RecuperarUltimaDeclaracion): number, year and
-- the limit date of the close that made them, from the invoices they stamped.
CREATE OR REPLACE VIEW "vNegDeclaracionSinConta" AS
    SELECT "NDeclaracionIVA", "AñoDeclaracionIVA", MAX("FechaDeclaracionIVA") AS "FechaParaDeclaracion"
      FROM (SELECT "NDeclaracionIVA", "AñoDeclaracionIVA", "FechaDeclaracionIVA" FROM "tbFacturaCompraCabecera"
            UNION ALL
            SELECT "NDeclaracionIVA", "AñoDeclaracionIVA", "FechaDeclaracionIVA" FROM "tbFacturaVentaCabecera") d
     WHERE "NDeclaracionIVA" IS NOT NULL AND "AñoDeclaracionIVA" IS NOT NULL
     GROUP BY "NDeclaracionIVA", "AñoDeclaracionIVA";

-- The VAT books (CierreIva.ImprimirInformes): one row per invoice and VAT type. A cash-basis
-- purchase invoice is unpaid (NoPagada) while any of its payments has no payment date.
CREATE OR REPLACE VIEW "vRptCIIVACompraLibroIVA" AS
    SELECT c."IDFactura", c."NFactura", c."NFacturaIVA", c."FechaFactura", c."IDProveedor", p."RazonSocial", p."CifProveedor",
           c."IDEjercicio", COALESCE(c."FechaParaDeclaracion", c."FechaFactura") AS "FechaParaDeclaracion",
           c."NDeclaracionIVA", c."AñoDeclaracionIVA", COALESCE(c."IVACaja", false) AS "IVACaja",
           (COALESCE(c."IVACaja", false) AND EXISTS (SELECT 1 FROM "tbPago" g WHERE g."IDFactura" = c."IDFactura" AND g."FechaPago" IS NULL)) AS "NoPagada",
           b."IDTipoIva", b."Factor", b."BaseImponibleA", b."ImpIvaA", b."ImpREA", b."ImpSinRepercutirA", b."ImpIntrastatA"
      FROM "tbFacturaCompraCabecera" c
      JOIN "tbFacturaCompraBaseImponible" b ON b."IDFactura" = c."IDFactura"
      LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = c."IDProveedor";

CREATE OR REPLACE VIEW "vRptCIIVAVentaLibroIVA" AS
    SELECT c."IDFactura", c."NFactura", c."FechaFactura", c."IDCliente", l."RazonSocial", l."CifCliente",
           c."IDEjercicio", COALESCE(c."FechaParaDeclaracion", c."FechaFactura") AS "FechaParaDeclaracion",
           c."NDeclaracionIVA", c."AñoDeclaracionIVA", COALESCE(c."IVACaja", false) AS "IVACaja",
           b."IDTipoIva", b."Factor", b."BaseImponibleA", b."ImpIvaA", b."ImpREA"
      FROM "tbFacturaVentaCabecera" c
      JOIN "tbFacturaVentaBaseImponible" b ON b."IDFactura" = c."IDFactura"
      LEFT JOIN "tbMaestroCliente" l ON l."IDCliente" = c."IDCliente";
