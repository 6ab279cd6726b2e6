-- 162 Parametro: the application parameters (entity Parametro, 174 General) as the parameters
-- screen (MntoParametro) and query (CIParametros) keep them: type, group and subgroup, system and
-- edition flags, the entity, field or enumeration a value is taken from, a long description; their
-- groups (ParametroGrupo) and subgroups (ParametroSubgrupo), kept by MntoGrupoParametro.
ALTER TABLE "tbParametro" ADD COLUMN IF NOT EXISTS "TipoParametro" integer;
ALTER TABLE "tbParametro" ADD COLUMN IF NOT EXISTS "IDGrupoParametro" integer;
ALTER TABLE "tbParametro" ADD COLUMN IF NOT EXISTS "IDSubgrupoParametro" varchar(10);
ALTER TABLE "tbParametro" ADD COLUMN IF NOT EXISTS "Sistema" boolean NOT NULL DEFAULT false;
ALTER TABLE "tbParametro" ADD COLUMN IF NOT EXISTS "SAAS" boolean NOT NULL DEFAULT false;
ALTER TABLE "tbParametro" ADD COLUMN IF NOT EXISTS "Basico" boolean NOT NULL DEFAULT false;
ALTER TABLE "tbParametro" ADD COLUMN IF NOT EXISTS "Avanzado" boolean NOT NULL DEFAULT false;
ALTER TABLE "tbParametro" ADD COLUMN IF NOT EXISTS "CRM" boolean NOT NULL DEFAULT false;
ALTER TABLE "tbParametro" ADD COLUMN IF NOT EXISTS "Entidad" varchar(50);
ALTER TABLE "tbParametro" ADD COLUMN IF NOT EXISTS "CampoEntidad" varchar(50);
ALTER TABLE "tbParametro" ADD COLUMN IF NOT EXISTS "NombEnumerado" varchar(50);
ALTER TABLE "tbParametro" ADD COLUMN IF NOT EXISTS "DescLarga" text;

CREATE TABLE "tbParametroGrupo" (
    "IDGrupoParametro" integer NOT NULL PRIMARY KEY,
    "DescGrupoParametro" varchar(100),
    "Abreviatura" varchar(10),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbParametroSubgrupo" (
    "IDSubgrupoParametro" varchar(10) NOT NULL PRIMARY KEY,
    "IDGrupoParametro" integer NOT NULL,
    "DescSubgrupoParametro" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The parameters with the descriptions of their group and subgroup (both screens' grid).
CREATE VIEW "vfrmMntoParametro" AS
    SELECT p."IDParametro", p."DescParametro", p."Valor", p."TipoParametro", p."IDGrupoParametro",
           g."DescGrupoParametro", p."IDSubgrupoParametro", s."DescSubgrupoParametro", p."Sistema", p."SAAS",
           p."Basico", p."Avanzado", p."CRM", p."Entidad", p."CampoEntidad", p."NombEnumerado", p."DescLarga",
           p."FechaCreacionAudi", p."FechaModificacionAudi", p."UsuarioAudi"
      FROM "tbParametro" p
      LEFT JOIN "tbParametroGrupo" g ON g."IDGrupoParametro" = p."IDGrupoParametro"
      LEFT JOIN "tbParametroSubgrupo" s ON s."IDSubgrupoParametro" = p."IDSubgrupoParametro";

-- Each parameter's group with the flags the query filters on (CIParametros: one tab per group).
CREATE VIEW "vFrmParametrosGrupo" AS
    SELECT p."IDParametro", p."IDGrupoParametro", g."DescGrupoParametro", p."Sistema", p."SAAS", p."Basico",
           p."Avanzado", p."CRM"
      FROM "tbParametro" p
      JOIN "tbParametroGrupo" g ON g."IDGrupoParametro" = p."IDGrupoParametro";
