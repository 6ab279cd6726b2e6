-- 014 CierreInventario: an inventory closing is keyed by fiscal year and closing period (the closing
-- screens and the stock regularisation's posting read it so); it records whether its proposal is
-- correct, whether it is closed and posted, and the entry that posted it. Its lines value the stock
-- of each article in each warehouse at the closing date. 51_: it alters the table 50_073 creates.
ALTER TABLE "tbCierreInventario" DROP CONSTRAINT IF EXISTS "tbCierreInventario_pkey";
ALTER TABLE "tbCierreInventario" ALTER COLUMN "IDCierre" DROP NOT NULL;
ALTER TABLE "tbCierreInventario" ALTER COLUMN "IDEjercicio" SET NOT NULL;
ALTER TABLE "tbCierreInventario" ALTER COLUMN "IDMesCierre" SET NOT NULL;
ALTER TABLE "tbCierreInventario" ADD PRIMARY KEY ("IDEjercicio", "IDMesCierre");
ALTER TABLE "tbCierreInventario" ADD COLUMN IF NOT EXISTS "PropuestaCorrecta" boolean DEFAULT false,
    ADD COLUMN IF NOT EXISTS "Cerrado" boolean DEFAULT false,
    ADD COLUMN IF NOT EXISTS "NAsiento" integer,
    ADD COLUMN IF NOT EXISTS "Observaciones" text;

CREATE TABLE IF NOT EXISTS "tbCierreInventarioDetalle" (
    "IDDetalle" integer NOT NULL PRIMARY KEY,
    "IDEjercicio" varchar(10) NOT NULL,
    "IDMesCierre" integer NOT NULL,
    "IDArticulo" varchar(25) NOT NULL,
    "IDAlmacen" varchar(10) NOT NULL,
    "StockFisico" double precision DEFAULT 0,
    "StockActual" double precision DEFAULT 0,
    "CriterioValoracion" integer DEFAULT 0,
    "PrecioAlmacenA" double precision DEFAULT 0,
    "ValorA" double precision DEFAULT 0,
    "PrecioEstandarA" double precision DEFAULT 0,
    "PrecioFIFOFechaA" double precision DEFAULT 0,
    "PrecioFIFOMvtoA" double precision DEFAULT 0,
    "PrecioMedioA" double precision DEFAULT 0,
    "PrecioUltimoA" double precision DEFAULT 0,
    "FechaCalculo" timestamp,
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50),
    FOREIGN KEY ("IDEjercicio", "IDMesCierre") REFERENCES "tbCierreInventario" ("IDEjercicio", "IDMesCierre") ON DELETE CASCADE);

-- The closing screen's lines: the line with its article's description, type, family, state, units
-- and whether it is active, its warehouse's description and the state of its closing.
CREATE OR REPLACE VIEW "vCICierreInventario" AS
SELECT d."IDDetalle", d."IDEjercicio", d."IDMesCierre", d."IDArticulo", a."DescArticulo", a."IDTipo", a."IDFamilia",
       a."IDEstado", a."IDUDInterna", a."IDUDInterna2", COALESCE(a."Activo", true) AS "Activo",
       d."IDAlmacen", al."DescAlmacen", d."StockFisico", d."StockActual", d."CriterioValoracion",
       d."PrecioAlmacenA", d."ValorA", d."PrecioEstandarA", d."PrecioFIFOFechaA", d."PrecioFIFOMvtoA",
       d."PrecioMedioA", d."PrecioUltimoA", d."FechaCalculo",
       COALESCE(c."PropuestaCorrecta", false) AS "PropuestaCorrecta", COALESCE(c."Cerrado", false) AS "Cerrado",
       COALESCE(c."Contabilizado", false) AS "Contabilizado"
FROM "tbCierreInventarioDetalle" d
JOIN "tbCierreInventario" c ON c."IDEjercicio" = d."IDEjercicio" AND c."IDMesCierre" = d."IDMesCierre"
LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = d."IDArticulo"
LEFT JOIN "tbMaestroAlmacen" al ON al."IDAlmacen" = d."IDAlmacen";

-- The closings list (MntoCierreInv): each closing with its period's description and dates.
CREATE OR REPLACE VIEW "vFrmMntoCierreInv" AS
SELECT c."IDEjercicio", c."IDMesCierre", m."DescMesCierre", m."FechaDesde", m."FechaHasta", c."FechaCierre",
       COALESCE(c."PropuestaCorrecta", false) AS "PropuestaCorrecta", COALESCE(c."Cerrado", false) AS "Cerrado",
       COALESCE(c."Contabilizado", false) AS "Contabilizado", c."NAsiento", c."Observaciones"
FROM "tbCierreInventario" c
LEFT JOIN "tbMaestroCierre" m ON m."IDEjercicio" = c."IDEjercicio" AND m."IDMesCierre" = c."IDMesCierre";

-- The closings the stock regularisation (RegEx) offers, with their state as 0/1 and the last month
-- closed of their fiscal year (the periods up to it are not regularised without warehouse valuation).
CREATE OR REPLACE VIEW "vNegCierreInventario" AS
SELECT c."IDEjercicio", c."IDMesCierre", m."DescMesCierre", m."FechaHasta", c."FechaCierre",
       CASE WHEN c."Cerrado" THEN 1 ELSE 0 END AS "Cerrado", CASE WHEN c."Contabilizado" THEN 1 ELSE 0 END AS "Contabilizado",
       e."UltimoMesCerrado"
FROM "tbCierreInventario" c
LEFT JOIN "tbMaestroCierre" m ON m."IDEjercicio" = c."IDEjercicio" AND m."IDMesCierre" = c."IDMesCierre"
LEFT JOIN "tbMaestroEjercicio" e ON e."IDEjercicio" = c."IDEjercicio";

-- The closing's stock value by stock account (the family's CCStocks), which the regularisation posts.
CREATE OR REPLACE VIEW "vFrmCIRegularizacionExistencias" AS
SELECT d."IDEjercicio", d."IDMesCierre", f."CCStocks", SUM(d."ValorA") AS "ImporteA", SUM(d."ValorA") AS "ImporteB"
FROM "tbCierreInventarioDetalle" d
JOIN "tbMaestroArticulo" a ON a."IDArticulo" = d."IDArticulo"
JOIN "tbMaestroFamilia" f ON f."IDTipo" = a."IDTipo" AND f."IDFamilia" = a."IDFamilia"
GROUP BY d."IDEjercicio", d."IDMesCierre", f."CCStocks";

-- The stock regularisation's accounts (RegularizacionExistencias, its screen RegExParam): each stock
-- account prefix (CCOrigen) and the variation account prefix it regularises against (CCDestino),
-- one destination per origin, as the entity's rules and the calculation read them.
ALTER TABLE "tbRegularizacionExistencias" DROP CONSTRAINT IF EXISTS "tbRegularizacionExistencias_pkey";
ALTER TABLE "tbRegularizacionExistencias" ALTER COLUMN "ID" DROP NOT NULL;
ALTER TABLE "tbRegularizacionExistencias" ADD COLUMN IF NOT EXISTS "CCOrigen" varchar(25) NOT NULL,
    ADD COLUMN IF NOT EXISTS "CCDestino" varchar(25);
ALTER TABLE "tbRegularizacionExistencias" ADD PRIMARY KEY ("CCOrigen");
CREATE OR REPLACE VIEW "vFrmRegExParam" AS
SELECT "CCOrigen", "CCDestino" FROM "tbRegularizacionExistencias";

-- The journal's lines with their account's flags, from which the regularisation sums the opening stock.
CREATE OR REPLACE VIEW "vNegRegularizacionImportes" AS
SELECT d."IDEjercicio", d."IDCContable", p."Auxiliar", p."Analitica", d."ImpApunteA", d."ImpApunteB", d."FechaApunte"
FROM "tbDiarioContable" d
JOIN "tbPlanContable" p ON p."IDEjercicio" = d."IDEjercicio" AND p."IDCContable" = d."IDCContable";
