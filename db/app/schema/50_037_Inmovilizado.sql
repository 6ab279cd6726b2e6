-- 037 Inmovilizado: fixed assets and their depreciable elements, the depreciation types and
-- groups, the states, the depreciation runs posted, the revaluations and the views of the fixed
-- asset screens and of the depreciation posting (073 PrcContabilizacionAmortizacion,
-- PrcAddApuntesAmortizacionContable). Amounts in currencies A and B.

CREATE TABLE IF NOT EXISTS "tbMaestroInmovilizado" (
    "IDInmovilizado" varchar(25) NOT NULL PRIMARY KEY,
    "DescInmovilizado" varchar(300),
    "FechaInmovilizado" timestamp,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Depreciation types: useful life in years and, per year of life, the percentage to depreciate.
CREATE TABLE IF NOT EXISTS "tbTipoAmortizacionCabecera" (
    "IDTipoAmortizacion" varchar(25) NOT NULL PRIMARY KEY,
    "DescTipoAmortizacion" varchar(300),
    "VidaUtil" integer DEFAULT 0,
    "PorcentajeReposicion" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbTipoAmortizacionLinea" (
    "IDLineaTipoAmortizacion" integer NOT NULL PRIMARY KEY,
    "IDTipoAmortizacion" varchar(25) NOT NULL,
    "NAño" integer,
    "PorcentajeAmortizar" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Depreciation groups: their type and the accounts the depreciation posts to.
CREATE TABLE IF NOT EXISTS "tbMaestroGrupoAmortizacion" (
    "IDGrupoAmortiz" varchar(25) NOT NULL PRIMARY KEY,
    "DescGrupoAmortiz" varchar(300),
    "IDTipoAmortiz" varchar(25),
    "CCFondoAmortiz" varchar(25),
    "CCGastoAmortiz" varchar(25),
    "CCFondoAmortizPlusvalia" varchar(25),
    "CCReservaRevaloriz" varchar(25),
    "CCGastoAmortizPlusvalia" varchar(25),
    "CCPerdidasInmov" varchar(25),
    "CCBeneficiosInmov" varchar(25),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbMaestroEstadoAmortizacion" (
    "IDEstado" varchar(25) NOT NULL PRIMARY KEY,
    "DescEstado" varchar(300),
    "SujetoAmortizacionContable" boolean DEFAULT true,
    "SujetoAmortizacionTecnica" boolean DEFAULT true,
    "SujetoAmortizacionFiscal" boolean DEFAULT true,
    "Amortizable" boolean DEFAULT true,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbMaestroTipoElemento" (
    "IDTipoElemento" varchar(25) NOT NULL PRIMARY KEY,
    "DescTipoElemento" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbMaestroFamiliaElemento" (
    "IDTipoElemento" varchar(25) NOT NULL,
    "IDFamiliaElemento" varchar(25) NOT NULL,
    "DescFamiliaElemento" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDTipoElemento", "IDFamiliaElemento")
);

-- The depreciable elements: what they cost, were revalued to, have depreciated and still have to
-- (net book value), with their three plans and their last posting.
CREATE TABLE IF NOT EXISTS "tbMaestroElementoAmortizable" (
    "IDElemento" varchar(25) NOT NULL PRIMARY KEY,
    "DescElemento" varchar(300),
    "IDInmovilizado" varchar(25),
    "IDGrupoAmortizacion" varchar(25),
    "IDActivo" varchar(25),
    "IDEstado" varchar(25),
    "IDTipoElemento" varchar(25),
    "IDFamiliaElemento" varchar(25),
    "IdCentroGestion" varchar(10),
    "IdArticulo" varchar(25),
    "DescArticuloAux" varchar(300),
    "CantidadArticulo" double precision DEFAULT 0,
    "Texto" text,
    "NFactura" varchar(25),
    "IDContador" varchar(10),
    "IDElementoOrigen" varchar(25),
    "FechaCompra" timestamp,
    "FechaInicioContabilizacion" timestamp,
    "PorMeses" boolean DEFAULT true,
    "AmortizacionAutomatica" boolean DEFAULT true,
    "Subvencion" boolean DEFAULT false,
    "Baja" boolean DEFAULT false,
    "FechaBaja" timestamp,
    "IdEjercicioBaja" varchar(10),
    "IDCodigoAmortizacionContable" varchar(25),
    "IDCodigoAmortizacionTecnica" varchar(25),
    "IDCodigoAmortizacionFiscal" varchar(25),
    "VidaContableElemento" integer DEFAULT 0,
    "DotacionContableElementoA" double precision DEFAULT 0,
    "DotacionContableElementoB" double precision DEFAULT 0,
    "PorcentajeAnualContable" double precision DEFAULT 0,
    "CoeficienteValorResidual" double precision DEFAULT 0,
    "ValorTotalElementoA" double precision DEFAULT 0,
    "ValorTotalElementoB" double precision DEFAULT 0,
    "ValorTotalRevalElementoA" double precision DEFAULT 0,
    "ValorTotalRevalElementoB" double precision DEFAULT 0,
    "ValorResidualA" double precision DEFAULT 0,
    "ValorResidualB" double precision DEFAULT 0,
    "ValorAmortizadoElementoA" double precision DEFAULT 0,
    "ValorAmortizadoElementoB" double precision DEFAULT 0,
    "ValorNetoContableElementoA" double precision DEFAULT 0,
    "ValorNetoContableElementoB" double precision DEFAULT 0,
    "ValorTotalPlusvaliaA" double precision DEFAULT 0,
    "ValorTotalPlusvaliaB" double precision DEFAULT 0,
    "ValorAmortizadoPlusvaliaA" double precision DEFAULT 0,
    "ValorAmortizadoPlusvaliaB" double precision DEFAULT 0,
    "ValorNetoContablePlusvaliaA" double precision DEFAULT 0,
    "ValorNetoContablePlusvaliaB" double precision DEFAULT 0,
    "ValorUltimoContabilizadoA" double precision DEFAULT 0,
    "ValorUltimoContabilizadoB" double precision DEFAULT 0,
    "FechaUltimaContabilizacion" timestamp,
    "MesUltimoContabilizado" integer,
    "AñoUltimoContabilizado" integer,
    "IDEjercicio" varchar(10),
    "NAsiento" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- One row per element and depreciation posted.
CREATE TABLE IF NOT EXISTS "tbAmortizacionRegistro" (
    "IDAmortizacionRegistro" integer NOT NULL PRIMARY KEY,
    "IDElemento" varchar(25),
    "IDGrupoAmortizacion" varchar(25),
    "FechaContabilizacion" timestamp,
    "MesContabilizacion" integer,
    "AñoContabilizacion" integer,
    "ValorAmortizadoA" double precision DEFAULT 0,
    "ValorAmortizadoB" double precision DEFAULT 0,
    "ValorAmortizadoPlusvaliaA" double precision DEFAULT 0,
    "ValorAmortizadoPlusvaliaB" double precision DEFAULT 0,
    "IDEjercicio" varchar(10),
    "NAsiento" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The history of an element's values and conditions at each revaluation or change.
CREATE TABLE IF NOT EXISTS "tbElementoRevalorizacion" (
    "IdLineaRevalorizacion" integer NOT NULL PRIMARY KEY,
    "IdElemento" varchar(25),
    "ValorCompraFechaA" double precision DEFAULT 0,
    "ValorNetoFechaA" double precision DEFAULT 0,
    "ValorAmortizadoFechaA" double precision DEFAULT 0,
    "ValorResidualFechaA" double precision DEFAULT 0,
    "ValorCompraFechaB" double precision DEFAULT 0,
    "ValorNetoFechaB" double precision DEFAULT 0,
    "ValorAmortizadoFechaB" double precision DEFAULT 0,
    "ValorResidualFechaB" double precision DEFAULT 0,
    "ValorPlusvaliaFechaA" double precision DEFAULT 0,
    "ValorAmortizadoPlusvaliaFechaA" double precision DEFAULT 0,
    "ValorNetoContablePlusvaliaFechaA" double precision DEFAULT 0,
    "ValorPlusvaliaFechaB" double precision DEFAULT 0,
    "ValorAmortizadoPlusvaliaFechaB" double precision DEFAULT 0,
    "ValorNetoContablePlusvaliaFechaB" double precision DEFAULT 0,
    "FechaRevalorizacion" timestamp,
    "MesRevalorizacion" integer,
    "AñoRevalorizacion" integer,
    "VidaUtilFecha" integer,
    "DotacionFechaA" double precision DEFAULT 0,
    "DotacionFechaB" double precision DEFAULT 0,
    "IDTipoAmortizacionFecha" varchar(25),
    "PorcentajeFecha" double precision DEFAULT 0,
    "NFactura" varchar(25),
    "IDLineaRevalBaja" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbMaestroElementoAmortizUbicacion" (
    "IDLineaUbicacion" integer NOT NULL PRIMARY KEY,
    "IDElemento" varchar(25) NOT NULL,
    "Fecha" timestamp,
    "IdCentroGestion" varchar(10),
    "IdOperario" varchar(25),
    "Cantidad" double precision DEFAULT 0,
    "Ubicacion" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbMaestroElementoAmortizAnalitica" (
    "IDLineaAnalitica" integer NOT NULL PRIMARY KEY,
    "IDElemento" varchar(25) NOT NULL,
    "IdCentroGestion" varchar(10),
    "IdCentroCoste" varchar(10),
    "Porcentaje" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The grants (elements marked Subvencion) that finance an element.
CREATE TABLE IF NOT EXISTS "tbElementoSubvencion" (
    "IDElementoSubvencion" integer NOT NULL PRIMARY KEY,
    "IDElemento" varchar(25) NOT NULL,
    "IDSubvencion" varchar(25) NOT NULL,
    "FechaSubvencion" timestamp,
    "Porcentaje" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbElementoAmortizableFCL" (
    "IDElemento" varchar(25) NOT NULL,
    "IDLineaFactura" integer NOT NULL,
    "IDFactura" integer,
    "ImporteA" double precision DEFAULT 0,
    "ImporteB" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDElemento", "IDLineaFactura")
);

-- The yearly revaluation coefficients (capital gains) of the fixed assets.
CREATE TABLE IF NOT EXISTS "tbElementoPlusvalia" (
    "Año" integer NOT NULL PRIMARY KEY,
    "Coeficiente" double precision DEFAULT 1,
    "Descripcion" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The purchase invoices' lines and headers that the investment screens read: whether a line was
-- invested in an element, its account, and the invoice's management centre.
ALTER TABLE "tbFacturaCompraLinea" ADD COLUMN IF NOT EXISTS "EstadoInmovilizado" boolean DEFAULT false;
ALTER TABLE "tbFacturaCompraLinea" ADD COLUMN IF NOT EXISTS "IDCContable" varchar(25);
ALTER TABLE "tbFacturaCompraCabecera" ADD COLUMN IF NOT EXISTS "IDCentroGestion" varchar(10);

-- ---------------------------------------------------------------- views of the screens

CREATE OR REPLACE VIEW "frmMntoElemAmortizables" AS
SELECT e.* FROM "tbMaestroElementoAmortizable" e;

-- The elements of a fixed asset (MntoInmovilizado).
CREATE OR REPLACE VIEW "vfrmMntoInmovilizado" AS
SELECT e."IDElemento", e."DescElemento", e."IDInmovilizado", e."IDGrupoAmortizacion", e."FechaCompra", e."Baja",
       e."ValorTotalElementoA", e."ValorAmortizadoElementoA", e."ValorNetoContableElementoA"
  FROM "tbMaestroElementoAmortizable" e;

CREATE OR REPLACE VIEW "vfrmMntoTipoAmortizacion" AS
SELECT l.* FROM "tbTipoAmortizacionLinea" l;

-- The elements to depreciate (CIAmortizSimu): active, automatic; CantidadMarca1..4 hold the
-- proposed charge, adjustment, revaluation charge and the charge in B.
CREATE OR REPLACE VIEW "vfrmCIAmortizSimu" AS
SELECT e."IDElemento", e."DescElemento", e."IDInmovilizado", e."IDGrupoAmortizacion", e."IDActivo",
       e."IDCodigoAmortizacionContable", e."PorMeses", e."AmortizacionAutomatica", e."FechaCompra",
       e."FechaInicioContabilizacion", e."FechaUltimaContabilizacion",
       e."ValorTotalRevalElementoA", e."ValorTotalRevalElementoB", e."ValorResidualA",
       e."ValorAmortizadoElementoA", e."ValorNetoContableElementoA", e."ValorNetoContableElementoB",
       e."ValorTotalPlusvaliaA", e."ValorTotalPlusvaliaB", e."ValorNetoContablePlusvaliaA", e."ValorNetoContablePlusvaliaB",
       0::double precision AS "CantidadMarca1", 0::double precision AS "CantidadMarca2",
       0::double precision AS "CantidadMarca3", 0::double precision AS "CantidadMarca4"
  FROM "tbMaestroElementoAmortizable" e
 WHERE coalesce(e."Baja", false) = false AND coalesce(e."AmortizacionAutomatica", true) = true;

-- The depreciations posted (CIAmortizacion).
CREATE OR REPLACE VIEW "VCtlCIAmortizacion" AS
SELECT r."IDAmortizacionRegistro", r."IDElemento", e."DescElemento", e."IDActivo", e."IDInmovilizado",
       e."IDGrupoAmortizacion" AS "IDGrupoAmortiz", e."IDCodigoAmortizacionContable" AS "IDTipoAmortizacion",
       r."FechaContabilizacion", r."MesContabilizacion" AS "Mes", r."AñoContabilizacion" AS "Año",
       r."ValorAmortizadoA", r."ValorAmortizadoB", r."ValorAmortizadoPlusvaliaA", r."IDEjercicio", r."NAsiento", e."Baja"
  FROM "tbAmortizacionRegistro" r JOIN "tbMaestroElementoAmortizable" e ON e."IDElemento" = r."IDElemento";

-- The elements whose plans may change (CICambioCondMasivo); Estado: written off (no change).
CREATE OR REPLACE VIEW "vCICambioCondMasivo" AS
SELECT e."IDElemento", e."DescElemento", e."IDInmovilizado", e."IDGrupoAmortizacion", e."IDActivo", e."PorMeses",
       e."IDCodigoAmortizacionContable", e."IDCodigoAmortizacionTecnica", e."IDCodigoAmortizacionFiscal",
       e."ValorTotalRevalElementoA", e."ValorNetoContableElementoA", coalesce(e."Baja", false) AS "Estado"
  FROM "tbMaestroElementoAmortizable" e;

-- The last depreciation posted of each element, to undo (CIDesAmortizacion); Estado: not its
-- last posting (cannot be undone alone); HayReval: a revaluation came after it.
CREATE OR REPLACE VIEW "FrmCIDeshacerAmortizacion" AS
SELECT r."IDAmortizacionRegistro", r."IDElemento", e."DescElemento", e."IDActivo", e."IDInmovilizado", e."IDGrupoAmortizacion",
       r."FechaContabilizacion" AS "FechaUltimaContabilizacion", r."ValorAmortizadoA" AS "ValorUltimoContabilizadoA",
       r."ValorAmortizadoB" AS "ValorUltimoContabilizadoB", r."IDEjercicio", r."NAsiento",
       (r."FechaContabilizacion" < e."FechaUltimaContabilizacion") AS "Estado",
       EXISTS (SELECT 1 FROM "tbElementoRevalorizacion" v WHERE v."IdElemento" = r."IDElemento"
                                                          AND v."FechaRevalorizacion" > r."FechaContabilizacion") AS "HayReval"
  FROM "tbAmortizacionRegistro" r JOIN "tbMaestroElementoAmortizable" e ON e."IDElemento" = r."IDElemento";

CREATE OR REPLACE VIEW "vFrmCIElementoAmortizableSeccion" AS
SELECT a."IDLineaAnalitica", a."IDElemento", e."DescElemento", a."IdCentroGestion" AS "IDCentroGestion",
       a."IdCentroCoste" AS "IDCentroCoste", a."Porcentaje"
  FROM "tbMaestroElementoAmortizAnalitica" a JOIN "tbMaestroElementoAmortizable" e ON e."IDElemento" = a."IDElemento";

CREATE OR REPLACE VIEW "vFrmCIElementoSubvencion" AS
SELECT s."IDElementoSubvencion", s."IDElemento", e."DescElemento", e."FechaCompra", e."ValorAmortizadoElementoA",
       e."ValorNetoContableElementoA", s."IDSubvencion", g."DescElemento" AS "DescSubvencion", s."FechaSubvencion",
       g."ValorAmortizadoElementoA" AS "ValorAmortizadoSubvencion", g."ValorNetoContableElementoA" AS "ValorNetoSubvencion", s."Porcentaje"
  FROM "tbElementoSubvencion" s JOIN "tbMaestroElementoAmortizable" e ON e."IDElemento" = s."IDElemento"
  JOIN "tbMaestroElementoAmortizable" g ON g."IDElemento" = s."IDSubvencion";

CREATE OR REPLACE VIEW "vFrmElementoAmortizableSubvencion" AS
SELECT e.* FROM "tbMaestroElementoAmortizable" e WHERE coalesce(e."Subvencion", false) = true;

CREATE OR REPLACE VIEW "vFrmElementoAmortizableNoSubvencion" AS
SELECT e.* FROM "tbMaestroElementoAmortizable" e WHERE coalesce(e."Subvencion", false) = false;

-- The grants of an element and the elements of a grant (MntoElemAmortizables).
CREATE OR REPLACE VIEW "vFrmMntoElementoAmortizableSubvencion" AS
SELECT s.*, g."DescElemento" AS "DescSubvencion" FROM "tbElementoSubvencion" s
  LEFT JOIN "tbMaestroElementoAmortizable" g ON g."IDElemento" = s."IDSubvencion";

CREATE OR REPLACE VIEW "vFrmMntoElementoAmortizableElemento" AS
SELECT s.*, e."DescElemento" FROM "tbElementoSubvencion" s
  LEFT JOIN "tbMaestroElementoAmortizable" e ON e."IDElemento" = s."IDElemento";

CREATE OR REPLACE VIEW "vFrmFacturasElementosAmort" AS
SELECT f."IDElemento", f."IDLineaFactura", f."IDFactura", c."NFactura", c."FechaFactura", c."IDProveedor",
       l."DescArticulo", f."ImporteA", f."ImporteB"
  FROM "tbElementoAmortizableFCL" f LEFT JOIN "tbFacturaCompraCabecera" c ON c."IDFactura" = f."IDFactura"
  LEFT JOIN "tbFacturaCompraLinea" l ON l."IDLineaFactura" = f."IDLineaFactura";

-- The register of elements (CIElementoAmortizable) with their first invoice.
CREATE OR REPLACE VIEW "VCtlCIElementoAmortizable" AS
SELECT e."IDElemento", e."DescElemento", e."IDInmovilizado", e."IDGrupoAmortizacion", e."IDActivo", e."IDEstado",
       s."DescEstado", e."IDCodigoAmortizacionContable", e."FechaCompra", e."Baja", e."FechaBaja",
       e."ValorTotalElementoA", e."ValorTotalRevalElementoA", e."ValorAmortizadoElementoA", e."ValorNetoContableElementoA",
       (SELECT min(f."IDFactura") FROM "tbElementoAmortizableFCL" f WHERE f."IDElemento" = e."IDElemento") AS "IDFactura",
       (SELECT min(c."IDProveedor") FROM "tbElementoAmortizableFCL" f JOIN "tbFacturaCompraCabecera" c ON c."IDFactura" = f."IDFactura"
         WHERE f."IDElemento" = e."IDElemento") AS "IdProveedor"
  FROM "tbMaestroElementoAmortizable" e LEFT JOIN "tbMaestroEstadoAmortizacion" s ON s."IDEstado" = e."IDEstado";

-- Where the elements are (CIElementoUbicacion).
CREATE OR REPLACE VIEW "VCtlCIElementoUbicacion" AS
SELECT u."IDLineaUbicacion", u."IDElemento", e."DescElemento", e."IDEstado", e."Baja", e."IdArticulo" AS "IDArticulo",
       u."Fecha", u."IdCentroGestion", u."IdOperario" AS "IDOperario", u."Cantidad", u."Ubicacion"
  FROM "tbMaestroElementoAmortizUbicacion" u JOIN "tbMaestroElementoAmortizable" e ON e."IDElemento" = u."IDElemento";

-- The revaluation gains to post (CIPlusvalias, and 073 PrcContabilizacionPlusvalia and
-- PrcAddApuntesAmortizacionPlusvalia by the run's IDProcess): the elements, not written off nor
-- grants, whose theoretical gain (the coefficient of their purchase year, tbElementoPlusvalia, on
-- their value and on what they depreciated) differs from the gain they hold. An element marked for
-- a run (xTextCheck: CantidadMarca1 the gain, 2 its depreciated part, 3 the net, as ticked) takes
-- the run's amounts; its fund account for gains is its group's, its asset account its invoice lines'.
CREATE OR REPLACE VIEW "vPlusvaliaContActualizarElemento" AS
SELECT k."IdProcess" AS "IDProcess", e."IDElemento", e."DescElemento", e."IDInmovilizado", e."IDGrupoAmortizacion", e."IDActivo",
       coalesce(k."CantidadMarca1", t."ValorTotalPlusvaliaTeoricoA") AS "ValorTotalPlusvaliaTeoricoA",
       coalesce(k."CantidadMarca2", t."ValorAmortizadoPlusvaliaTeoricoA") AS "ValorAmortizadoPlusvaliaTeoricoA",
       coalesce(k."CantidadMarca3", t."ValorTotalPlusvaliaTeoricoA" - t."ValorAmortizadoPlusvaliaTeoricoA") AS "ValorNetoContablePlusvaliaTeoricoA",
       e."ValorTotalPlusvaliaA", e."ValorAmortizadoPlusvaliaA", e."ValorNetoContablePlusvaliaA", NULL::varchar AS "DescEjercicio",
       e."FechaUltimaContabilizacion", g."CCFondoAmortizPlusvalia",
       (SELECT min(l."IDCContable") FROM "tbElementoAmortizableFCL" f
          JOIN "tbFacturaCompraLinea" l ON l."IDLineaFactura" = f."IDLineaFactura" WHERE f."IDElemento" = e."IDElemento") AS "IDCContableFC",
       0::double precision AS "CantidadMarca1", 0::double precision AS "CantidadMarca2", 0::double precision AS "CantidadMarca3"
  FROM "tbMaestroElementoAmortizable" e
  JOIN "tbElementoPlusvalia" p ON p."Año" = extract(year FROM e."FechaCompra")
  CROSS JOIN LATERAL (SELECT round((coalesce(e."ValorTotalElementoA", 0) * (p."Coeficiente" - 1))::numeric, 2)::double precision AS "ValorTotalPlusvaliaTeoricoA",
                             round((coalesce(e."ValorAmortizadoElementoA", 0) * (p."Coeficiente" - 1))::numeric, 2)::double precision AS "ValorAmortizadoPlusvaliaTeoricoA") t
  LEFT JOIN "tbMaestroGrupoAmortizacion" g ON g."IDGrupoAmortiz" = e."IDGrupoAmortizacion"
  LEFT JOIN "xTextCheck" k ON k."IdEnlace" = e."IDElemento"
 WHERE coalesce(e."Baja", false) = false AND coalesce(e."Subvencion", false) = false
   AND t."ValorTotalPlusvaliaTeoricoA" <> coalesce(e."ValorTotalPlusvaliaA", 0);

-- The value of the elements at a month (CiValoracionInmovilizado): one row per element and run.
CREATE OR REPLACE VIEW "vCIValoracionInmovilizado" AS
SELECT e."IDElemento", e."DescElemento", e."IDInmovilizado", e."IDGrupoAmortizacion", e."IDActivo", e."IDCodigoAmortizacionContable",
       e."ValorTotalRevalElementoA", coalesce(r."ValorAmortizadoA", 0) AS "ValorAmortizadoElementoA",
       0::double precision AS "ValorResidualA", e."ValorNetoContableElementoA",
       coalesce(r."MesContabilizacion", 0) AS "MesContabilizacion", coalesce(r."AñoContabilizacion", 0) AS "AñoContabilizacion",
       e."Baja", extract(month FROM e."FechaBaja")::integer AS "MesBAJA", extract(year FROM e."FechaBaja")::integer AS "AñoBAJA"
  FROM "tbMaestroElementoAmortizable" e LEFT JOIN "tbAmortizacionRegistro" r ON r."IDElemento" = e."IDElemento";

-- Purchase invoice lines to invest in elements (InversionFacturaCompra).
CREATE OR REPLACE VIEW "vfrmInversionFacturaCompra" AS
SELECT l."IDLineaFactura", l."IDFactura", c."NFactura", c."FechaFactura", c."IDProveedor", l."IDArticulo", l."DescArticulo",
       l."Cantidad", l."ImporteA", l."ImporteB", coalesce(l."EstadoInmovilizado", false) AS "EstadoInmovilizado",
       (SELECT min(f."IDElemento") FROM "tbElementoAmortizableFCL" f WHERE f."IDLineaFactura" = l."IDLineaFactura") AS "IDElemento"
  FROM "tbFacturaCompraLinea" l JOIN "tbFacturaCompraCabecera" c ON c."IDFactura" = l."IDFactura";

-- The marked invoice lines of a process (frmElementos' proposal, 077 MostrarElementosFacturas).
CREATE OR REPLACE VIEW "vNegInversionFacturaCompraCheck" AS
SELECT k."IdProcess" AS "IDProcess", l."IDLineaFactura", l."IDFactura", c."NFactura", c."FechaFactura", c."IDProveedor",
       c."IDCentroGestion", l."IDCContable", l."DescArticulo", l."ImporteA", l."ImporteB"
  FROM "xNumericCheck" k JOIN "tbFacturaCompraLinea" l ON l."IDLineaFactura" = k."IdEnlace"
  JOIN "tbFacturaCompraCabecera" c ON c."IDFactura" = l."IDFactura";

-- Analysis of the fixed assets against accounting (CIAnalisisInmovilizado).
CREATE OR REPLACE VIEW "vInmVal12AmortizadoElemento" AS
SELECT e."IDElemento", e."DescElemento", g."CCFondoAmortiz" AS "IDCContable", e."IDGrupoAmortizacion" AS "IDGrupoAmortiz",
       r."FechaContabilizacion" AS "Fecha", r."ValorAmortizadoA"
  FROM "tbAmortizacionRegistro" r JOIN "tbMaestroElementoAmortizable" e ON e."IDElemento" = r."IDElemento"
  LEFT JOIN "tbMaestroGrupoAmortizacion" g ON g."IDGrupoAmortiz" = e."IDGrupoAmortizacion";

CREATE OR REPLACE VIEW "vInmVal22ValorElementoReval" AS
SELECT e."IDElemento", e."DescElemento", e."FechaCompra" AS "FechaApunte", e."ValorTotalElementoA", e."ValorTotalRevalElementoA"
  FROM "tbMaestroElementoAmortizable" e;

-- Per element, what the runs posted against what it has depreciated (Diferencia: they differ).
CREATE OR REPLACE VIEW "vInmVal3ValorAmortizadoElemento" AS
SELECT e."IDElemento", e."DescElemento", e."ValorAmortizadoElementoA",
       coalesce((SELECT sum(r."ValorAmortizadoA") FROM "tbAmortizacionRegistro" r WHERE r."IDElemento" = e."IDElemento"), 0) AS "ValorRegistradoA",
       CASE WHEN round(coalesce((SELECT sum(r."ValorAmortizadoA") FROM "tbAmortizacionRegistro" r WHERE r."IDElemento" = e."IDElemento"), 0)::numeric, 2)
                 <> round(coalesce(e."ValorAmortizadoElementoA", 0)::numeric, 2) THEN 1 ELSE 0 END AS "Diferencia"
  FROM "tbMaestroElementoAmortizable" e;

CREATE OR REPLACE VIEW "vInmValAdvCuenta" AS
SELECT DISTINCT p.* FROM "tbPlanContable" p
 WHERE EXISTS (SELECT 1 FROM "tbMaestroGrupoAmortizacion" g WHERE g."CCFondoAmortiz" = p."IDCContable" OR g."CCGastoAmortiz" = p."IDCContable");

-- ---------------------------------------------------------------- the depreciation posting
-- The elements marked for a run (xTextCheck: IdEnlace the element, CantidadMarca1 the charge,
-- CantidadMarca2 the adjustment, CantidadMarca3 the revaluation charge) with the accounts of
-- their group: what 073 PrcContabilizacionAmortizacion posts (one entry per element).
CREATE OR REPLACE VIEW "SimulacionContableAmortizacion" AS
SELECT k."IdProcess" AS "IDProcess", e."IDElemento" AS "IDDocumento", e."IDElemento", e."DescElemento", e."IDGrupoAmortizacion",
       coalesce(k."CantidadMarca1", 0) AS "AmortizacionPendienteA", coalesce(k."CantidadMarca2", 0) AS "AjusteAmortizacionA",
       coalesce(k."CantidadMarca3", 0) AS "PlusvaliaA",
       round((coalesce(k."CantidadMarca1", 0) * coalesce(m."CambioB", 1))::numeric, 2)::double precision AS "AmortizacionPendienteB",
       round((coalesce(k."CantidadMarca2", 0) * coalesce(m."CambioB", 1))::numeric, 2)::double precision AS "AjusteAmortizacionB",
       round((coalesce(k."CantidadMarca3", 0) * coalesce(m."CambioB", 1))::numeric, 2)::double precision AS "PlusvaliaB",
       g."CCFondoAmortiz", g."CCGastoAmortiz", g."CCFondoAmortizPlusvalia", g."CCGastoAmortizPlusvalia", e."NFactura"
  FROM "xTextCheck" k JOIN "tbMaestroElementoAmortizable" e ON e."IDElemento" = k."IdEnlace"
  LEFT JOIN "tbMaestroGrupoAmortizacion" g ON g."IDGrupoAmortiz" = e."IDGrupoAmortizacion"
  LEFT JOIN "tbMaestroMoneda" m ON m."IDMoneda" = (SELECT p."Valor" FROM "tbParametro" p WHERE p."IDParametro" = 'MONINTA');

-- The same rows as the posting updates the elements from (073 ActualizarAmortizacion).
CREATE OR REPLACE VIEW "vNegContActualizarElemento" AS
SELECT * FROM "SimulacionContableAmortizacion";

-- The depreciation of the group's elements by group (parameter AmortizacionPorGrupo).
CREATE OR REPLACE VIEW "SimulacionContableAmortizacionGrupo" AS
SELECT s."IDProcess", s."IDGrupoAmortizacion" AS "IDDocumento", s."IDGrupoAmortizacion",
       sum(s."AmortizacionPendienteA") AS "AmortizacionPendienteA", sum(s."AjusteAmortizacionA") AS "AjusteAmortizacionA",
       sum(s."PlusvaliaA") AS "PlusvaliaA", sum(s."AmortizacionPendienteB") AS "AmortizacionPendienteB",
       sum(s."AjusteAmortizacionB") AS "AjusteAmortizacionB", sum(s."PlusvaliaB") AS "PlusvaliaB",
       min(s."CCFondoAmortiz") AS "CCFondoAmortiz", min(s."CCGastoAmortiz") AS "CCGastoAmortiz",
       min(s."CCFondoAmortizPlusvalia") AS "CCFondoAmortizPlusvalia", min(s."CCGastoAmortizPlusvalia") AS "CCGastoAmortizPlusvalia"
  FROM "SimulacionContableAmortizacion" s GROUP BY s."IDProcess", s."IDGrupoAmortizacion";
