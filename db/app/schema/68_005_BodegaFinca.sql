-- 005 Bodega: the vineyard screen (BdgFinca). A vineyard's characteristics, SIGPAC data and state;
-- its masters, lines (municipalities, suppliers, clones, photos, cadastre, investments, SIGPAC and
-- working vineyards) and history of characteristics (BdgFincaHistorico).
ALTER TABLE "tbBdgFinca" ADD COLUMN IF NOT EXISTS "FechaMedicion" timestamp;
ALTER TABLE "tbBdgFinca" ADD COLUMN IF NOT EXISTS "Año" integer;
ALTER TABLE "tbBdgFinca" ADD COLUMN IF NOT EXISTS "Planta" varchar(50);
ALTER TABLE "tbBdgFinca" ADD COLUMN IF NOT EXISTS "NCepas" double precision DEFAULT 0;
ALTER TABLE "tbBdgFinca" ADD COLUMN IF NOT EXISTS "SuperficieViñedo" double precision DEFAULT 0;
ALTER TABLE "tbBdgFinca" ADD COLUMN IF NOT EXISTS "IDGestionPlagas" varchar(25);
ALTER TABLE "tbBdgFinca" ADD COLUMN IF NOT EXISTS "IDAireLibre" varchar(25);
ALTER TABLE "tbBdgFinca" ADD COLUMN IF NOT EXISTS "IDUsoSigpac" varchar(25);
ALTER TABLE "tbBdgFinca" ADD COLUMN IF NOT EXISTS "RefUrbana" varchar(50);
ALTER TABLE "tbBdgFinca" ADD COLUMN IF NOT EXISTS "IDProvinciaSigpac" varchar(25);
ALTER TABLE "tbBdgFinca" ADD COLUMN IF NOT EXISTS "IDMunicipioSigpac" varchar(25);
ALTER TABLE "tbBdgFinca" ADD COLUMN IF NOT EXISTS "AgregadoSigpac" varchar(10);
ALTER TABLE "tbBdgFinca" ADD COLUMN IF NOT EXISTS "ZonaSigpac" varchar(10);
ALTER TABLE "tbBdgFinca" ADD COLUMN IF NOT EXISTS "RecintoSigpac" varchar(10);
ALTER TABLE "tbBdgFinca" ADD COLUMN IF NOT EXISTS "Poligono" varchar(10);
ALTER TABLE "tbBdgFinca" ADD COLUMN IF NOT EXISTS "Parcela" varchar(10);
ALTER TABLE "tbBdgFinca" ADD COLUMN IF NOT EXISTS "Longitud" double precision;
ALTER TABLE "tbBdgFinca" ADD COLUMN IF NOT EXISTS "Latitud" double precision;
ALTER TABLE "tbBdgFinca" ADD COLUMN IF NOT EXISTS "FincaSigpac" boolean NOT NULL DEFAULT false;
ALTER TABLE "tbBdgFinca" ADD COLUMN IF NOT EXISTS "FincaTrabajo" boolean NOT NULL DEFAULT false;
ALTER TABLE "tbBdgFinca" ADD COLUMN IF NOT EXISTS "FechaAlta" timestamp;
ALTER TABLE "tbBdgFinca" ADD COLUMN IF NOT EXISTS "Activo" boolean NOT NULL DEFAULT true;
ALTER TABLE "tbBdgFinca" ADD COLUMN IF NOT EXISTS "Observaciones" varchar(255);
ALTER TABLE "tbBdgFinca" ADD COLUMN IF NOT EXISTS "Texto" text;
ALTER TABLE "tbBdgFinca" ADD COLUMN IF NOT EXISTS "IDContador" varchar(25);

-- A working vineyard's SIGPAC vineyards (IDFinca the working one, IDFincaSigPac the SIGPAC one) and
-- the share of each.
ALTER TABLE "tbBdgFincaSigpac" ADD COLUMN IF NOT EXISTS "Porcentaje" double precision DEFAULT 0;

CREATE TABLE IF NOT EXISTS "tbBdgFincaPedregosidad" (
    "IDPedregosidad" varchar(10) NOT NULL PRIMARY KEY, "DescPedregosidad" varchar(100),
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50));
CREATE TABLE IF NOT EXISTS "tbBdgFincaRelieve" (
    "IDRelieve" varchar(10) NOT NULL PRIMARY KEY, "DescRelieve" varchar(100),
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50));
CREATE TABLE IF NOT EXISTS "tbBdgFincaPortaInjerto" (
    "IDPortaInjerto" varchar(10) NOT NULL PRIMARY KEY, "DescPortaInjerto" varchar(100),
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50));
CREATE TABLE IF NOT EXISTS "tbBdgFincaPoda" (
    "IDPoda" varchar(10) NOT NULL PRIMARY KEY, "DescPoda" varchar(100),
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50));
CREATE TABLE IF NOT EXISTS "tbBdgFincaOrientacion" (
    "IDOrientacion" varchar(10) NOT NULL PRIMARY KEY, "DescOrientacion" varchar(100),
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50));
CREATE TABLE IF NOT EXISTS "tbBdgFincaExposicion" (
    "IDExposicion" varchar(10) NOT NULL PRIMARY KEY, "DescExposicion" varchar(100),
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50));

CREATE TABLE IF NOT EXISTS "tbBdgFincaHistorico" (
    "IDFinca" uuid NOT NULL, "FechaMedicion" timestamp NOT NULL,
    "IDVariedad" varchar(25), "IDMarco" varchar(25), "SuperficieViñedo" double precision DEFAULT 0,
    "NCepas" double precision DEFAULT 0, "IDOrientacion" varchar(10), "IDPortaInjerto" varchar(10),
    "IDTipoViñedo" varchar(10), "IDRiego" varchar(25), "IDPoda" varchar(10), "Clones" text,
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDFinca", "FechaMedicion"));
CREATE TABLE IF NOT EXISTS "tbBdgFincaClonVariedad" (
    "IDFinca" uuid NOT NULL, "IDClonVariedad" varchar(25) NOT NULL,
    "Superficie" double precision DEFAULT 0, "Porcentaje" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDFinca", "IDClonVariedad"));
CREATE TABLE IF NOT EXISTS "tbBdgFincaMunicipio" (
    "IDFinca" uuid NOT NULL, "IDMunicipio" varchar(10) NOT NULL,
    "Superficie" double precision DEFAULT 0, "Porcentaje" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDFinca", "IDMunicipio"));
CREATE TABLE IF NOT EXISTS "tbBdgFincaProveedor" (
    "IDFinca" uuid NOT NULL, "IDProveedor" varchar(25) NOT NULL, "Porcentaje" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDFinca", "IDProveedor"));
CREATE TABLE IF NOT EXISTS "tbBdgFincaFoto" (
    "IDFoto" uuid NOT NULL, "IDFinca" uuid NOT NULL, "DescFoto" varchar(100), "Foto" bytea,
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDFoto", "IDFinca"));
CREATE TABLE IF NOT EXISTS "tbBdgFincaCatastro" (
    "IDFincaCatastro" uuid NOT NULL PRIMARY KEY, "IDFinca" uuid NOT NULL,
    "Poligono" varchar(10), "Parcela" varchar(10), "Superficie" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50));
CREATE TABLE IF NOT EXISTS "tbBdgFincaInversion" (
    "IDFincaInversion" uuid NOT NULL PRIMARY KEY, "IDFinca" uuid NOT NULL,
    "Fecha" timestamp, "Importe" double precision DEFAULT 0, "Texto" text,
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50));

CREATE OR REPLACE VIEW "frmBdgFinca" AS SELECT f.* FROM "tbBdgFinca" f;
CREATE OR REPLACE VIEW "advBdgZonaFinca" AS SELECT z.* FROM "tbBdgZonaFinca" z;
-- The projects a vineyard's parent and campaign projects are chosen from, with their amounts, state
-- and billing state (enumocEstadoFactura).
ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "EstadoFactura" integer DEFAULT 0;
CREATE OR REPLACE VIEW "frmMntoObras" AS SELECT o.* FROM "tbObraCabecera" o;

CREATE OR REPLACE VIEW "frmBdgFincaSigpac" AS
    SELECT s."IDFinca" AS "IDFincaTrabajo", s."IDFincaSigPac" AS "IDFincaSigpac", f."CFinca", f."DescFinca",
           COALESCE(f."IDVariedad", '') AS "IDVariedad", COALESCE(f."SuperficieViñedo", 0) AS "SuperficieViñedo",
           COALESCE(s."Porcentaje", 0) AS "Porcentaje"
      FROM "tbBdgFincaSigpac" s JOIN "tbBdgFinca" f ON f."IDFinca" = s."IDFincaSigPac";
CREATE OR REPLACE VIEW "frmBdgFincaTrabajo" AS
    SELECT s."IDFincaSigPac" AS "IDFincaSigpac", s."IDFinca" AS "IDFincaTrabajo", f."CFinca", f."DescFinca",
           COALESCE(f."IDVariedad", '') AS "IDVariedad", COALESCE(f."SuperficieViñedo", 0) AS "SuperficieViñedo",
           COALESCE(s."Porcentaje", 0) AS "Porcentaje"
      FROM "tbBdgFincaSigpac" s JOIN "tbBdgFinca" f ON f."IDFinca" = s."IDFinca";
CREATE OR REPLACE VIEW "frmBdgFincaHistorico" AS SELECT h.* FROM "tbBdgFincaHistorico" h;
CREATE OR REPLACE VIEW "frmBdgFincaClonVariedad" AS
    SELECT c.*, v."DescClonVariedad" FROM "tbBdgFincaClonVariedad" c
      LEFT JOIN "tbBdgClonVariedad" v ON v."IDClonVariedad" = c."IDClonVariedad";
CREATE OR REPLACE VIEW "vfrmBdgFincaProveedor" AS
    SELECT p.*, m."DescProveedor" FROM "tbBdgFincaProveedor" p
      LEFT JOIN "tbMaestroProveedor" m ON m."IDProveedor" = p."IDProveedor";
CREATE OR REPLACE VIEW "frmBdgFincaFoto" AS SELECT f.* FROM "tbBdgFincaFoto" f;
CREATE OR REPLACE VIEW "frmBdgFincaCatastro" AS SELECT c.* FROM "tbBdgFincaCatastro" c;
CREATE OR REPLACE VIEW "frmBdgFincaInversion" AS SELECT i.* FROM "tbBdgFincaInversion" i;
