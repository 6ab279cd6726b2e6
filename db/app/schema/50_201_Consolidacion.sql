-- 201 Consolidacion (business) and 182 Consolidacion (screens): the consolidation of a company's
-- journal into a consolidated year, with the group's chart of accounts and its eliminations.

-- A consolidated year per calendar year: its year (IDEjercicio), the company's own year when the
-- country's chart differs (IDEjercicioOrigen), the currency and the exchange rate applied.
CREATE TABLE IF NOT EXISTS "tbConsolidaEjercicio" (
    "Año" integer NOT NULL PRIMARY KEY,
    "IDEjercicio" varchar(10) NOT NULL,
    "IDEjercicioOrigen" varchar(10),
    "IDMoneda" varchar(10),
    "FechaCambio" timestamp,
    "CambioAplicado" double precision DEFAULT 1,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The group's chart of accounts; Grupo marks an intercompany account, Eliminacion one whose
-- balances are eliminated on consolidation.
CREATE TABLE IF NOT EXISTS "tbConsolidaPGC" (
    "IDPGC" varchar(25) NOT NULL PRIMARY KEY,
    "DescPGC" varchar(100),
    "Grupo" boolean DEFAULT false,
    "Eliminacion" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- A country's account prefix (IDCContablePais) and the group account it maps onto.
CREATE TABLE IF NOT EXISTS "tbConsolidaPGCPais" (
    "IDPGCPais" integer NOT NULL PRIMARY KEY,
    "IDPais" varchar(10) NOT NULL,
    "IDCContablePais" varchar(25) NOT NULL,
    "IDPGC" varchar(25),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Entry type text of a spreadsheet line and the journal entry type it gets.
CREATE TABLE IF NOT EXISTS "tbConsolidaTipoApunte" (
    "TipoAsiento" varchar(50) NOT NULL PRIMARY KEY,
    "IDTipoApunte" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Staging lines: the company's journal lines (local accounts and amounts) with the group account
-- and the amounts in the consolidation currency. Column order is the order the code fills.
CREATE TABLE IF NOT EXISTS "tbConsolidaDCManiobra" (
    "ID" integer NOT NULL PRIMARY KEY,
    "IDApunte" integer,
    "IDEjercicio" varchar(10),
    "IDPais" varchar(10),
    "NAsiento" integer,
    "IDTipoApunte" integer,
    "FechaApunte" timestamp,
    "IDCContable" varchar(25),
    "IDPGC" varchar(25),
    "Mes" integer,
    "DescApunte" varchar(100),
    "DescCContable" varchar(100),
    "ImpDebePais" double precision DEFAULT 0,
    "ImpHaberPais" double precision DEFAULT 0,
    "ImpDebeA" double precision DEFAULT 0,
    "ImpHaberA" double precision DEFAULT 0,
    "Documento" varchar(25),
    "IDEjercicioDestino" varchar(10),
    "TipoAsiento" varchar(50)
);

CREATE OR REPLACE VIEW "vConsolidaPGCPais" AS
SELECT r."IDPGCPais", r."IDPais", p."DescPais", r."IDCContablePais", r."IDPGC", g."DescPGC"
  FROM "tbConsolidaPGCPais" r
  LEFT JOIN "tbMaestroPais" p ON p."IDPais" = r."IDPais"
  LEFT JOIN "tbConsolidaPGC" g ON g."IDPGC" = r."IDPGC";

-- The mapping rules with the length of their prefix (MayorCuenta), read longest first.
CREATE OR REPLACE VIEW "vConsolidaCuentas" AS
SELECT r."IDPais", r."IDCContablePais", length(r."IDCContablePais") AS "MayorCuenta", r."IDPGC"
  FROM "tbConsolidaPGCPais" r;

-- The last closed month of each year of the company (CIConsolidaPreparaDatos, per database).
CREATE OR REPLACE VIEW "vNegUltimoPeriodoCerrado" AS
SELECT e."IDEjercicio", e."DescEjercicio", e."FechaDesde", e."FechaHasta", e."UltimoMesCerrado"
  FROM "tbMaestroEjercicio" e;

-- The chart's columns a new year's chart is copied with (CrearEjercicioNuevo copies them all from
-- the model year): what the account is used for, its owner company and its consolidation line.
ALTER TABLE "tbPlanContable" ADD COLUMN IF NOT EXISTS "Venta" boolean DEFAULT false;
ALTER TABLE "tbPlanContable" ADD COLUMN IF NOT EXISTS "Compra" boolean DEFAULT false;
ALTER TABLE "tbPlanContable" ADD COLUMN IF NOT EXISTS "Gasto" boolean DEFAULT false;
ALTER TABLE "tbPlanContable" ADD COLUMN IF NOT EXISTS "Inversion" boolean DEFAULT false;
ALTER TABLE "tbPlanContable" ADD COLUMN IF NOT EXISTS "IDGrupoAmortiz" varchar(10);
ALTER TABLE "tbPlanContable" ADD COLUMN IF NOT EXISTS "Balance" boolean DEFAULT false;
ALTER TABLE "tbPlanContable" ADD COLUMN IF NOT EXISTS "Propietario" varchar(50);
ALTER TABLE "tbPlanContable" ADD COLUMN IF NOT EXISTS "IdEmpresaConsolidacion" uuid;
ALTER TABLE "tbPlanContable" ADD COLUMN IF NOT EXISTS "Partida" varchar(25);

-- The purchase invoice's total in currency A and the supplier's name as invoiced, which the
-- intercompany invoice check (ConsolidaFactInterEmpresa, CICONSOLFACT) reads beside the sale's.
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "ImpTotalA" double precision DEFAULT 0;
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "RazonSocial" varchar(300);
