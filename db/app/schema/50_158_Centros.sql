-- 158 Centros: the production centres (tbMaestroCentro: entity Centro of 077) kept by MntoCentro
-- (and MntoCentroBodega, the winery's, with the centre's unit) through the view frmMntoCentro; in
-- its tabs the centre's subcontractors (entity CentroProveedor, view vfrmMntoCentros) and its rates
-- (entity CentroTasa, view vFrmMntoCentroTasa, the rates of tbMaestroTasa); the centre's calendar
-- (tbCalendarioCentro: CalendarioCentro of 174) kept by frmCalendarioCentro and copied to other
-- centres. 078 and 081 declare some of these tables too: their columns are added here if missing.
CREATE TABLE IF NOT EXISTS "tbMaestroCentro" (
    "IDCentro" varchar(10) NOT NULL PRIMARY KEY,
    "DescCentro" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
ALTER TABLE "tbMaestroCentro" ADD COLUMN IF NOT EXISTS "IDSeccion" varchar(10);
ALTER TABLE "tbMaestroCentro" ADD COLUMN IF NOT EXISTS "TipoCentro" integer;
ALTER TABLE "tbMaestroCentro" ADD COLUMN IF NOT EXISTS "UDTiempo" integer;
ALTER TABLE "tbMaestroCentro" ADD COLUMN IF NOT EXISTS "IDCaptura" varchar(10);
ALTER TABLE "tbMaestroCentro" ADD COLUMN IF NOT EXISTS "Critico" boolean DEFAULT false;
ALTER TABLE "tbMaestroCentro" ADD COLUMN IF NOT EXISTS "FactorAfectaTP" boolean DEFAULT false;
ALTER TABLE "tbMaestroCentro" ADD COLUMN IF NOT EXISTS "Programable" boolean DEFAULT false;
ALTER TABLE "tbMaestroCentro" ADD COLUMN IF NOT EXISTS "ProgOrden" integer;
ALTER TABLE "tbMaestroCentro" ADD COLUMN IF NOT EXISTS "ProgVisible" boolean DEFAULT false;
-- 078 declares ProgVisible first, without the default: the screens' unchecked box is no change.
ALTER TABLE "tbMaestroCentro" ALTER COLUMN "ProgVisible" SET DEFAULT false;
ALTER TABLE "tbMaestroCentro" ADD COLUMN IF NOT EXISTS "Rendimiento" double precision DEFAULT 0;
ALTER TABLE "tbMaestroCentro" ADD COLUMN IF NOT EXISTS "TiempoParada" double precision DEFAULT 0;
ALTER TABLE "tbMaestroCentro" ADD COLUMN IF NOT EXISTS "IDUdMedida" varchar(10);

CREATE TABLE IF NOT EXISTS "tbMaestroTipoCaptura" (
    "IDCaptura" varchar(10) NOT NULL PRIMARY KEY,
    "DescCaptura" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE VIEW "frmMntoCentro" AS
    SELECT c.*, s."DescSeccion", t."DescCaptura"
      FROM "tbMaestroCentro" c
      LEFT JOIN "tbMaestroSeccion" s ON s."IDSeccion" = c."IDSeccion"
      LEFT JOIN "tbMaestroTipoCaptura" t ON t."IDCaptura" = c."IDCaptura";

CREATE TABLE IF NOT EXISTS "tbCentroProveedor" (
    "IDCentro" varchar(10) NOT NULL,
    "IDProveedor" varchar(25) NOT NULL,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDCentro", "IDProveedor")
);
ALTER TABLE "tbCentroProveedor" ADD COLUMN IF NOT EXISTS "Principal" boolean DEFAULT false;

CREATE VIEW "vfrmMntoCentros" AS
    SELECT cp."IDCentro", cp."IDProveedor", p."DescProveedor", cp."Principal"
      FROM "tbCentroProveedor" cp LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = cp."IDProveedor";

CREATE TABLE IF NOT EXISTS "tbMaestroTasa" (
    "IDTasa" varchar(10) NOT NULL PRIMARY KEY,
    "DescTasa" varchar(100),
    "TipoCosteFV" integer,
    "TipoCosteDI" integer,
    "ValorTasaA" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbCentroTasa" (
    "IDCentro" varchar(10) NOT NULL,
    "IDTasa" varchar(10) NOT NULL,
    "TipoCosteFV" integer,
    "TipoCosteDI" integer,
    "EjecucionValorA" double precision DEFAULT 0,
    "PreparacionValorA" double precision DEFAULT 0,
    "ManoObraValorA" double precision DEFAULT 0,
    "FechaDesde" timestamp,
    "FechaHasta" timestamp,
    "IDEstado" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDCentro", "IDTasa")
);
CREATE VIEW "vFrmMntoCentroTasa" AS
    SELECT ct."IDCentro", ct."IDTasa", t."DescTasa", ct."TipoCosteFV", ct."TipoCosteDI", ct."EjecucionValorA",
           ct."PreparacionValorA", ct."ManoObraValorA", ct."FechaDesde", ct."FechaHasta", ct."IDEstado"
      FROM "tbCentroTasa" ct LEFT JOIN "tbMaestroTasa" t ON t."IDTasa" = ct."IDTasa";

CREATE TABLE IF NOT EXISTS "tbCalendarioCentro" (
    "IDCentro" varchar(10) NOT NULL,
    "Fecha" timestamp NOT NULL,
    "TipoDia" integer DEFAULT 0,
    "IDTipoTurno" varchar(10),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDCentro", "Fecha")
);
