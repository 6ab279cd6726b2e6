-- 102 Representante: the sales representatives screen (MntoRepresentante): a representative's
-- address, tax data, invoicing supplier and account (tbMaestroRepresentante, declared in
-- 33_commonclasses_finance.sql), the customers it earns a commission on (ClienteRepresentante, for
-- any article or for one), its zones (ZonaRepresentante), its commissions by article type and
-- family (ComisionRepresentante) with their quantity tiers (ComisionCantidad), and the invoices it
-- earned commissions on. Entities in 077 Negocio.
ALTER TABLE "tbMaestroRepresentante" ADD COLUMN IF NOT EXISTS "IDProveedor" varchar(25);
ALTER TABLE "tbMaestroRepresentante" ADD COLUMN IF NOT EXISTS "Cif" varchar(25);
ALTER TABLE "tbMaestroRepresentante" ADD COLUMN IF NOT EXISTS "Direccion" varchar(300);
ALTER TABLE "tbMaestroRepresentante" ADD COLUMN IF NOT EXISTS "CodPostal" varchar(10);
ALTER TABLE "tbMaestroRepresentante" ADD COLUMN IF NOT EXISTS "Poblacion" varchar(100);
ALTER TABLE "tbMaestroRepresentante" ADD COLUMN IF NOT EXISTS "Provincia" varchar(100);
ALTER TABLE "tbMaestroRepresentante" ADD COLUMN IF NOT EXISTS "IDPais" varchar(10);
ALTER TABLE "tbMaestroRepresentante" ADD COLUMN IF NOT EXISTS "IDZona" varchar(10);
ALTER TABLE "tbMaestroRepresentante" ADD COLUMN IF NOT EXISTS "Telefono" varchar(25);
ALTER TABLE "tbMaestroRepresentante" ADD COLUMN IF NOT EXISTS "Fax" varchar(25);
ALTER TABLE "tbMaestroRepresentante" ADD COLUMN IF NOT EXISTS "EMail" varchar(100);
ALTER TABLE "tbMaestroRepresentante" ADD COLUMN IF NOT EXISTS "PersonaContacto" varchar(100);
ALTER TABLE "tbMaestroRepresentante" ADD COLUMN IF NOT EXISTS "IVA" double precision DEFAULT 0;
ALTER TABLE "tbMaestroRepresentante" ADD COLUMN IF NOT EXISTS "Retencion" double precision DEFAULT 0;
ALTER TABLE "tbMaestroRepresentante" ADD COLUMN IF NOT EXISTS "CuentaContable" varchar(25);

-- The zones and the article families the views name (also declared, the same, by 168 Rentabilidad
-- and 004 Articulos, which load later).
CREATE TABLE IF NOT EXISTS "tbMaestroZona" (
    "IDZona" varchar(10) NOT NULL PRIMARY KEY,
    "DescZona" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbMaestroFamilia" (
    "IDTipo" varchar(10) NOT NULL,
    "IDFamilia" varchar(10) NOT NULL,
    "DescFamilia" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDTipo", "IDFamilia")
);

CREATE TABLE "tbZonaRepresentante" (
    "IDZonaRepresentante" integer NOT NULL PRIMARY KEY,
    "IDRepresentante" varchar(10) NOT NULL,
    "IDZona" varchar(10),
    "IDTipo" varchar(10),
    "IDFamilia" varchar(10),
    "Porcentaje" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbComisionRepresentante" (
    "IDComisionRepresentante" integer NOT NULL PRIMARY KEY,
    "IDRepresentante" varchar(10) NOT NULL,
    "IDTipo" varchar(10),
    "IDFamilia" varchar(10),
    "Porcentaje" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbComisionCantidad" (
    "IDComisionCantidad" integer NOT NULL PRIMARY KEY,
    "IDComisionRepresentante" integer NOT NULL,
    "QDesde" double precision DEFAULT 0,
    "Comision" double precision DEFAULT 0,
    "Porcentaje" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The representative shown, with the names of its supplier, zone and country.
CREATE VIEW "frmMntoRepresentante" AS
    SELECT r.*, p."DescProveedor", z."DescZona", pa."DescPais"
      FROM "tbMaestroRepresentante" r
      LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = r."IDProveedor"
      LEFT JOIN "tbMaestroZona" z ON z."IDZona" = r."IDZona"
      LEFT JOIN "tbMaestroPais" pa ON pa."IDPais" = r."IDPais";

-- Its customers: the commissions for any article, and those for one article.
CREATE VIEW "vfrmMntoRepresentanteCliente" AS
    SELECT cr.*, c."DescCliente"
      FROM "tbClienteRepresentante" cr LEFT JOIN "tbMaestroCliente" c ON c."IDCliente" = cr."IDCliente"
     WHERE cr."IDArticulo" = '';
CREATE VIEW "vfrmMntoRepresentanteClienteArticulo" AS
    SELECT cr.*, c."DescCliente", a."DescArticulo"
      FROM "tbClienteRepresentante" cr
      LEFT JOIN "tbMaestroCliente" c ON c."IDCliente" = cr."IDCliente"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = cr."IDArticulo"
     WHERE cr."IDArticulo" <> '';

-- Its zones: for the whole zone, and for an article type or family in it.
CREATE VIEW "vfrmMntoRepresentanteZona" AS
    SELECT zr.*, z."DescZona"
      FROM "tbZonaRepresentante" zr LEFT JOIN "tbMaestroZona" z ON z."IDZona" = zr."IDZona"
     WHERE zr."IDTipo" IS NULL;
CREATE VIEW "vfrmMntoRepresentanteZonaArticulo" AS
    SELECT zr.*, z."DescZona", t."DescTipo", f."DescFamilia"
      FROM "tbZonaRepresentante" zr
      LEFT JOIN "tbMaestroZona" z ON z."IDZona" = zr."IDZona"
      LEFT JOIN "tbMaestroTipoArticulo" t ON t."IDTipo" = zr."IDTipo"
      LEFT JOIN "tbMaestroFamilia" f ON f."IDTipo" = zr."IDTipo" AND f."IDFamilia" = zr."IDFamilia"
     WHERE zr."IDTipo" IS NOT NULL;

-- Its commissions by article type and family.
CREATE VIEW "vfrmMntoRepresentanteTipoFamilia" AS
    SELECT cr.*, t."DescTipo", f."DescFamilia"
      FROM "tbComisionRepresentante" cr
      LEFT JOIN "tbMaestroTipoArticulo" t ON t."IDTipo" = cr."IDTipo"
      LEFT JOIN "tbMaestroFamilia" f ON f."IDTipo" = cr."IDTipo" AND f."IDFamilia" = cr."IDFamilia";

-- The sales invoices it earned commissions on, one row per invoice.
CREATE VIEW "vfrmMntoRepresentanteFacturas" AS
    SELECT r."IDRepresentante", f."IDFactura", f."NFactura", f."FechaFactura", f."IDCliente", c."DescCliente",
           sum(r."Comision") AS "Comision"
      FROM "tbFacturaVentaRepresentante" r
      JOIN "tbFacturaVentaLinea" l ON l."IDLineaFactura" = r."IDLineaFactura"
      JOIN "tbFacturaVentaCabecera" f ON f."IDFactura" = l."IDFactura"
      LEFT JOIN "tbMaestroCliente" c ON c."IDCliente" = f."IDCliente"
     GROUP BY r."IDRepresentante", f."IDFactura", f."NFactura", f."FechaFactura", f."IDCliente", c."DescCliente";
