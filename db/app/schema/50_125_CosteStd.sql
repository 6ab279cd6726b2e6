-- 125 CosteStd: the standard and the last cost of the articles (entity ArticuloCosteEstandar,
-- tbArticuloCosteEstandar: the figures of the standard cost, "Std", and of the last cost computed,
-- "Ult", each split in materials, processes, subcontracting and sundries, at the first level ("PN")
-- and accumulated down the structure ("Acu"), and in direct/indirect and fixed/variable cost), and
-- the history of each calculation (tbHistoricoCosteMaterial: the article itself, level 0, and each
-- component of its exploded structure; tbHistoricoCosteOperacion, tbHistoricoCosteVarios).
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "FechaPrecioEstandar" timestamp;
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "PrecioUltimaCompraA" double precision DEFAULT 0;
ALTER TABLE "tbArticuloEstructura" ADD COLUMN IF NOT EXISTS "Merma" double precision DEFAULT 0;

CREATE TABLE "tbArticuloCosteEstandar" (
    "IDArticulo" varchar(25) NOT NULL PRIMARY KEY,
    "FechaEstandar" timestamp,
    "CosteStdA" double precision DEFAULT 0,
    "CosteMatStdA" double precision DEFAULT 0, "CosteOpeStdA" double precision DEFAULT 0,
    "CosteExtStdA" double precision DEFAULT 0, "CosteVarStdA" double precision DEFAULT 0,
    "CosteAcuMatStdA" double precision DEFAULT 0, "CosteAcuOpeStdA" double precision DEFAULT 0,
    "CosteAcuExtStdA" double precision DEFAULT 0, "CosteAcuVarStdA" double precision DEFAULT 0,
    "CosteDirectoStdA" double precision DEFAULT 0, "CosteIndirectoStdA" double precision DEFAULT 0,
    "CosteFijoStdA" double precision DEFAULT 0, "CosteVariableStdA" double precision DEFAULT 0,
    "FechaUltimo" timestamp,
    "CosteUltimoA" double precision DEFAULT 0,
    "CosteMatUltA" double precision DEFAULT 0, "CosteOpeUltA" double precision DEFAULT 0,
    "CosteExtUltA" double precision DEFAULT 0, "CosteVarUltA" double precision DEFAULT 0,
    "CosteAcuMatUltA" double precision DEFAULT 0, "CosteAcuOpeUltA" double precision DEFAULT 0,
    "CosteAcuExtUltA" double precision DEFAULT 0, "CosteAcuVarUltA" double precision DEFAULT 0,
    "CosteDirectoUltA" double precision DEFAULT 0, "CosteIndirectoUltA" double precision DEFAULT 0,
    "CosteFijoUltA" double precision DEFAULT 0, "CosteVariableUltA" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- One calculation of an article (IDArticuloPadre, FechaCalculo): the article itself (level 0,
-- IDComponente = IDArticuloPadre, with its cost figures) and each component of its exploded
-- structure (its level, quantity per unit and accumulated down the structure, unit cost and the cost
-- it adds, CosteTotal). Tipo is enumacsTipoArticulo (bought or made).
CREATE TABLE "tbHistoricoCosteMaterial" (
    "IDHistorico" integer NOT NULL PRIMARY KEY,
    "IDArticuloPadre" varchar(25) NOT NULL,
    "FechaCalculo" timestamp NOT NULL,
    "Orden" integer DEFAULT 0,
    "IDEstrComp" integer DEFAULT 0,
    "Nivel" integer DEFAULT 0,
    "Tipo" integer DEFAULT 0,
    "IDComponente" varchar(25),
    "DescComponente" varchar(300),
    "Cantidad" double precision DEFAULT 0,
    "CantidadAcumulada" double precision DEFAULT 0,
    "Merma" double precision DEFAULT 0,
    "PrecioEstandarA" double precision DEFAULT 0,
    "CosteStdA" double precision DEFAULT 0,
    "CosteMatStdA" double precision DEFAULT 0, "CosteOpeStdA" double precision DEFAULT 0,
    "CosteExtStdA" double precision DEFAULT 0, "CosteVarStdA" double precision DEFAULT 0,
    "CosteAcuMatStdA" double precision DEFAULT 0, "CosteAcuOpeStdA" double precision DEFAULT 0,
    "CosteAcuExtStdA" double precision DEFAULT 0, "CosteAcuVarStdA" double precision DEFAULT 0,
    "CosteDirectoStdA" double precision DEFAULT 0, "CosteIndirectoStdA" double precision DEFAULT 0,
    "CosteFijoStdA" double precision DEFAULT 0, "CosteVariableStdA" double precision DEFAULT 0,
    "CosteTotal" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE "tbHistoricoCosteOperacion" (
    "IDHistorico" integer NOT NULL PRIMARY KEY,
    "IDArticuloPadre" varchar(25) NOT NULL,
    "FechaCalculo" timestamp NOT NULL,
    "Orden" integer DEFAULT 0,
    "Nivel" integer DEFAULT 0,
    "IDArticulo" varchar(25),
    "TipoOperacion" integer DEFAULT 0,
    "Secuencia" integer,
    "IDOperacion" varchar(25),
    "DescOperacion" varchar(300),
    "IDCentro" varchar(25),
    "IDProveedor" varchar(25),
    "LoteMinimo" double precision DEFAULT 0,
    "TiempoPrep" double precision DEFAULT 0, "UdTiempoPrep" integer DEFAULT 0, "TasaPreparacionA" double precision DEFAULT 0,
    "TiempoEjecUnit" double precision DEFAULT 0, "UdTiempoEjec" integer DEFAULT 0, "TasaEjecucionA" double precision DEFAULT 0,
    "FactorHombre" double precision DEFAULT 0, "TasaMODA" double precision DEFAULT 0,
    "CosteOperacionA" double precision DEFAULT 0,
    "CosteDirectoA" double precision DEFAULT 0, "CosteIndirectoA" double precision DEFAULT 0,
    "CosteFijoA" double precision DEFAULT 0, "CosteVariableA" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE "tbHistoricoCosteVarios" (
    "IDHistorico" integer NOT NULL PRIMARY KEY,
    "IDArticuloPadre" varchar(25) NOT NULL,
    "FechaCalculo" timestamp NOT NULL,
    "Orden" integer DEFAULT 0,
    "Nivel" integer DEFAULT 0,
    "IDArticulo" varchar(25),
    "IDVarios" varchar(25),
    "DescVarios" varchar(300),
    "Tipo" integer DEFAULT 0,
    "Valor" double precision DEFAULT 0,
    "CosteVariosA" double precision DEFAULT 0,
    "CosteDirectoA" double precision DEFAULT 0, "CosteIndirectoA" double precision DEFAULT 0,
    "CosteFijoA" double precision DEFAULT 0, "CosteVariableA" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The history as the screens read it: each row coloured by its level.
CREATE VIEW "vNegHistoricoCosteMaterial" AS SELECT h.*, h."Nivel" AS "Color" FROM "tbHistoricoCosteMaterial" h;
CREATE VIEW "vNegHistoricoCosteOperacion" AS SELECT h.*, h."Nivel" AS "Color" FROM "tbHistoricoCosteOperacion" h;
CREATE VIEW "vNegHistoricoCosteVarios" AS SELECT h.*, h."Nivel" AS "Color" FROM "tbHistoricoCosteVarios" h;
-- The dates an article was calculated on (the history search of the screen).
CREATE VIEW "vSearchFechasCalculoCosteMaterial" AS
    SELECT DISTINCT h."IDArticuloPadre", h."FechaCalculo" FROM "tbHistoricoCosteMaterial" h WHERE h."Nivel" = 0;
-- The reports' data: the article's calculation and its components and processes.
CREATE VIEW "vRptCosteStd" AS
    SELECT a."DescArticulo", c.* FROM "tbMaestroArticulo" a JOIN "tbArticuloCosteEstandar" c ON c."IDArticulo" = a."IDArticulo";
CREATE VIEW "vRptCosteStdMateriales" AS SELECT h.* FROM "tbHistoricoCosteMaterial" h;
CREATE VIEW "vRptCosteStdOperaciones" AS SELECT h.* FROM "tbHistoricoCosteOperacion" h;

-- The standard cost record of an article (MntoCosteStd): the article, its main structure and route
-- and its cost figures (zero until a calculation is made).
CREATE VIEW "frmMntoCosteStd" AS
    SELECT a."IDArticulo", a."DescArticulo", CAST(NULL AS varchar(10)) AS "IDEstructura", CAST(NULL AS varchar(10)) AS "IDRuta",
           CAST(NULL AS varchar(10)) AS "IDTipoEstructura", CAST(NULL AS varchar(10)) AS "IDTipoRuta",
           c."FechaEstandar", coalesce(c."CosteStdA", 0) AS "CosteStdA",
           coalesce(c."CosteMatStdA", 0) AS "CosteMatStdA", coalesce(c."CosteOpeStdA", 0) AS "CosteOpeStdA",
           coalesce(c."CosteExtStdA", 0) AS "CosteExtStdA", coalesce(c."CosteVarStdA", 0) AS "CosteVarStdA",
           coalesce(c."CosteAcuMatStdA", 0) AS "CosteAcuMatStdA", coalesce(c."CosteAcuOpeStdA", 0) AS "CosteAcuOpeStdA",
           coalesce(c."CosteAcuExtStdA", 0) AS "CosteAcuExtStdA", coalesce(c."CosteAcuVarStdA", 0) AS "CosteAcuVarStdA",
           coalesce(c."CosteDirectoStdA", 0) AS "CosteDirectoStdA", coalesce(c."CosteIndirectoStdA", 0) AS "CosteIndirectoStdA",
           coalesce(c."CosteFijoStdA", 0) AS "CosteFijoStdA", coalesce(c."CosteVariableStdA", 0) AS "CosteVariableStdA",
           c."FechaUltimo", coalesce(c."CosteUltimoA", 0) AS "CosteUltimoA",
           coalesce(c."CosteMatUltA", 0) AS "CosteMatUltA", coalesce(c."CosteOpeUltA", 0) AS "CosteOpeUltA",
           coalesce(c."CosteExtUltA", 0) AS "CosteExtUltA", coalesce(c."CosteVarUltA", 0) AS "CosteVarUltA",
           coalesce(c."CosteAcuMatUltA", 0) AS "CosteAcuMatUltA", coalesce(c."CosteAcuOpeUltA", 0) AS "CosteAcuOpeUltA",
           coalesce(c."CosteAcuExtUltA", 0) AS "CosteAcuExtUltA", coalesce(c."CosteAcuVarUltA", 0) AS "CosteAcuVarUltA",
           coalesce(c."CosteDirectoUltA", 0) AS "CosteDirectoUltA", coalesce(c."CosteIndirectoUltA", 0) AS "CosteIndirectoUltA",
           coalesce(c."CosteFijoUltA", 0) AS "CosteFijoUltA", coalesce(c."CosteVariableUltA", 0) AS "CosteVariableUltA"
      FROM "tbMaestroArticulo" a
      LEFT JOIN "tbArticuloCosteEstandar" c ON c."IDArticulo" = a."IDArticulo";

-- The standard cost query (CICosteStd): the articles with their standard price and the standard and
-- last costs, and how far the last is from the standard.
CREATE VIEW "vFrmCICosteStd" AS
    SELECT a."IDArticulo", a."DescArticulo", a."IDTipo", a."IDFamilia", a."Activo",
           coalesce(a."PrecioEstandarA", 0) AS "PrecioEstandarA", a."FechaPrecioEstandar",
           c."FechaEstandar", coalesce(c."CosteStdA", 0) AS "CosteStdA",
           c."FechaUltimo", coalesce(c."CosteUltimoA", 0) AS "CosteUltimoA",
           coalesce(c."CosteUltimoA", 0) - coalesce(c."CosteStdA", 0) AS "Desviacion",
           CAST(NULL AS varchar(1)) AS "AbrirFicha"
      FROM "tbMaestroArticulo" a
      LEFT JOIN "tbArticuloCosteEstandar" c ON c."IDArticulo" = a."IDArticulo";
