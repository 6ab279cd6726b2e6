-- 007 BodegaCampo: the grouped work reports of the vineyards (064 ObraParteAgrupado and its lines),
-- the crews whose operators they take, and the views of the report's grids.
CREATE TABLE IF NOT EXISTS "tbBdgObraParteAgrupado" (
    "IDParteAgrupado" uuid NOT NULL PRIMARY KEY,
    "NParteAgrupado" varchar(25),
    "IDContador" varchar(10),
    "Fecha" timestamp,
    "IDTipoObra" varchar(25),
    "IDTipoTrabajo" varchar(25),
    "IDSubtipoTrabajo" varchar(25),
    "IDAlbaranCompra" integer,
    "IDFacturaCompra" integer,
    "IDAnalisis" varchar(10),
    "Estado" integer DEFAULT 0,
    "RepartoManual" boolean DEFAULT false,
    "Observaciones" text,
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbBdgObraParteAgrupadoLinea" (
    "IDParteAgrupadoLinea" uuid NOT NULL PRIMARY KEY,
    "IDParteAgrupado" uuid NOT NULL,
    "IDFinca" uuid,
    "Superficie" double precision DEFAULT 0,
    "Cantidad" double precision DEFAULT 0,
    "Porcentaje" double precision DEFAULT 0,
    "Marca" boolean DEFAULT false,
    "CerrarLinea" boolean DEFAULT false,
    "IDObra" integer,
    "IDTrabajo" integer,
    "IDAnalisisCabecera" uuid,
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbBdgObraParteAgrupadoObservatorio" (
    "IDParteAgrupadoObservatorio" uuid NOT NULL PRIMARY KEY,
    "IDParteAgrupado" uuid NOT NULL,
    "IDObservatorio" varchar(25),
    "Marca" boolean DEFAULT false,
    "IDAnalisisCabecera" uuid,
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbBdgObraParteAgrupadoMaterial" (
    "IDParteAgrupadoMat" uuid NOT NULL PRIMARY KEY,
    "IDParteAgrupado" uuid NOT NULL,
    "IDArticulo" varchar(25),
    "DescArticulo" varchar(300),
    "IDAlmacen" varchar(25),
    "Cantidad" double precision DEFAULT 0,
    "PrecioA" double precision DEFAULT 0,
    "ImporteA" double precision DEFAULT 0,
    "IDLineaFactura" integer,
    "IDLineaAlbaran" integer,
    "IDProblematicaFitosanitaria" varchar(25),
    "IDJustificacionFitosanitaria" varchar(25),
    "IDMedidaIntervencion" varchar(25),
    "IDEficacia" varchar(25),
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbBdgObraParteAgrupadoMaterialLote" (
    "IDParteAgrupadoMatLote" uuid NOT NULL PRIMARY KEY,
    "IDParteAgrupadoMat" uuid NOT NULL,
    "Lote" varchar(25),
    "Ubicacion" varchar(25),
    "QInterna" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbBdgObraParteAgrupadoMod" (
    "IDParteAgrupadoMod" uuid NOT NULL PRIMARY KEY,
    "IDParteAgrupado" uuid NOT NULL,
    "IDOperario" varchar(25),
    "DescOperario" varchar(300),
    "IDHora" varchar(25),
    "DescHora" varchar(300),
    "IDCategoria" varchar(25),
    "DescCategoria" varchar(300),
    "QHoras" double precision DEFAULT 0,
    "TasaA" double precision DEFAULT 0,
    "ImporteA" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbBdgObraParteAgrupadoCentro" (
    "IDParteAgrupadoCentro" uuid NOT NULL PRIMARY KEY,
    "IDParteAgrupado" uuid NOT NULL,
    "IDCentro" varchar(25),
    "DescCentro" varchar(300),
    "QHoras" double precision DEFAULT 0,
    "TasaA" double precision DEFAULT 0,
    "ImporteA" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbBdgObraParteAgrupadoVarios" (
    "IDParteAgrupadoVarios" uuid NOT NULL PRIMARY KEY,
    "IDParteAgrupado" uuid NOT NULL,
    "IDVarios" varchar(25),
    "DescVarios" varchar(300),
    "ImporteA" double precision DEFAULT 0,
    "IDLineaFactura" integer,
    "IDLineaAlbaran" integer,
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50)
);
-- The crews (entity Grupo), their usual hour kind and how their hours are given (enumFactor), and their operators.
CREATE TABLE IF NOT EXISTS "tbMaestroGrupoOperario" (
    "IDGrupo" varchar(25) NOT NULL PRIMARY KEY,
    "DescGrupo" varchar(100),
    "IDHora" varchar(25),
    "Factor" integer DEFAULT 0,
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbMaestroGrupoOperarioLinea" (
    "IDGrupo" varchar(25) NOT NULL,
    "IDOperario" varchar(25) NOT NULL,
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDGrupo", "IDOperario")
);
CREATE OR REPLACE VIEW "vBdgGrupoOperario" AS
SELECT g."IDGrupo", g."IDOperario", o."DescOperario", o."IDCategoria", c."DescCategoria"
FROM "tbMaestroGrupoOperarioLinea" g JOIN "tbMaestroOperario" o ON o."IDOperario" = g."IDOperario"
LEFT JOIN "tbMaestroCategoria" c ON c."IDCategoria" = o."IDCategoria";

-- A vineyard's surface, the quantity a report's line takes when the vineyard is added.
ALTER TABLE "tbBdgFinca" ADD COLUMN IF NOT EXISTS "Superficie" double precision DEFAULT 0;

-- An analysis made from a report's observation point names it.
ALTER TABLE "tbBdgAnalisisCabecera" ADD COLUMN IF NOT EXISTS "IDObservatorio" varchar(25);

CREATE OR REPLACE VIEW "vBdgMntoObraParteAgrupadoLineas" AS
SELECT l."IDParteAgrupadoLinea", l."IDParteAgrupado", l."IDFinca", f."CFinca", f."DescFinca", l."Superficie", l."Cantidad",
       l."Porcentaje", l."Marca", l."CerrarLinea", l."IDObra", l."IDTrabajo", l."IDAnalisisCabecera",
       (SELECT max(o."IDObra") FROM "tbObraCabecera" o WHERE o."IDFinca" = l."IDFinca") AS "IDObraCampaña"
FROM "tbBdgObraParteAgrupadoLinea" l LEFT JOIN "tbBdgFinca" f ON f."IDFinca" = l."IDFinca";
CREATE OR REPLACE VIEW "vBdgParteAgrupadoObservatorio" AS
SELECT p."IDParteAgrupadoObservatorio", p."IDParteAgrupado", p."IDObservatorio", o."DescObservatorio", p."Marca", p."IDAnalisisCabecera"
FROM "tbBdgObraParteAgrupadoObservatorio" p LEFT JOIN "tbBdgObservatorio" o ON o."IDObservatorio" = p."IDObservatorio";
CREATE OR REPLACE VIEW "vBdgMntoObraParteAgrupadoMaterial" AS
SELECT m.*, COALESCE(a."GestionStockPorLotes", false) AS "GestionStockPorLotes", CAST(NULL AS integer) AS "Desglose"
FROM "tbBdgObraParteAgrupadoMaterial" m LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = m."IDArticulo";
CREATE OR REPLACE VIEW "vBdgMntoObraParteAgrupadoMOD" AS SELECT * FROM "tbBdgObraParteAgrupadoMod";
CREATE OR REPLACE VIEW "vBdgMntoObraParteAgrupadoCentro" AS SELECT * FROM "tbBdgObraParteAgrupadoCentro";
CREATE OR REPLACE VIEW "vBdgMntoObraParteAgrupadoVarios" AS SELECT * FROM "tbBdgObraParteAgrupadoVarios";
CREATE OR REPLACE VIEW "vBdgObraParteAgrupadoMaterialLote" AS
SELECT l.*, m."IDParteAgrupado", m."IDArticulo", m."IDAlmacen"
FROM "tbBdgObraParteAgrupadoMaterialLote" l JOIN "tbBdgObraParteAgrupadoMaterial" m ON m."IDParteAgrupadoMat" = l."IDParteAgrupadoMat";
-- The vineyards an observation point watches, with their surface.
CREATE OR REPLACE VIEW "vBdgObservatorioFincaParte" AS
SELECT o."IDObservatorio", o."IDFinca", f."CFinca", f."DescFinca", f."Superficie"
FROM "tbBdgObservatorioFinca" o JOIN "tbBdgFinca" f ON f."IDFinca" = o."IDFinca";
-- The values of the analyses of a report's vineyards and observation points, with their variables.
CREATE OR REPLACE VIEW "vBdgMntoAnalisisLineaValor" AS
SELECT x."IDParteAgrupado", v."IDAnalisisCabecera", v."IDVariable", va."DescVariable", va."Abreviatura", va."TipoVariable",
       va."UdMedida", COALESCE(va."Lista", false) AS "Lista", COALESCE(va."Maximo", 0) AS "Maximo", COALESCE(va."Minimo", 0) AS "Minimo",
       COALESCE(va."NDecimales", 0) AS "NDecimales", v."Valor", v."ValorNumerico", v."Orden"
FROM (SELECT "IDParteAgrupado", "IDAnalisisCabecera" FROM "tbBdgObraParteAgrupadoLinea" WHERE "IDAnalisisCabecera" IS NOT NULL
      UNION SELECT "IDParteAgrupado", "IDAnalisisCabecera" FROM "tbBdgObraParteAgrupadoObservatorio" WHERE "IDAnalisisCabecera" IS NOT NULL) x
JOIN "tbBdgAnalisisLineaValor" v ON v."IDAnalisisCabecera" = x."IDAnalisisCabecera"
LEFT JOIN "tbBdgVariable" va ON va."IDVariable" = v."IDVariable";
