-- 005 Bodega: the deposits' screen (BdgDeposito) and its wine origin tree (BdgOrigenVino), through 064's
-- BdgVino, BdgExplosionVino, BdgVinoAnalisis and BdgVinoMaterial. A wine made from others keeps each wine
-- that went into it and how much (tbBdgVinoEstructura); a wine made from nothing else keeps its origin
-- (variety, vintage, vineyard, grape intake, wine purchase) and whether the inventories leave it out.
-- The wines' analyses (tbBdgVinoAnalisis) keep their values by variable (tbBdgVinoVariable); the costs
-- charged to a wine are its material lines (tbBdgVinoMaterial).
ALTER TABLE "tbBdgVino" ADD COLUMN IF NOT EXISTS "IDVariedad" varchar(10);
ALTER TABLE "tbBdgVino" ADD COLUMN IF NOT EXISTS "IDAnada" varchar(10);
ALTER TABLE "tbBdgVino" ADD COLUMN IF NOT EXISTS "CFinca" varchar(25);
ALTER TABLE "tbBdgVino" ADD COLUMN IF NOT EXISTS "IDEntrada" integer;
ALTER TABLE "tbBdgVino" ADD COLUMN IF NOT EXISTS "NEntrada" varchar(25);
ALTER TABLE "tbBdgVino" ADD COLUMN IF NOT EXISTS "FueraInventario" boolean DEFAULT false;

CREATE TABLE IF NOT EXISTS "tbBdgVinoEstructura" (
    "IDVino" uuid NOT NULL,
    "IDVinoComponente" uuid NOT NULL,
    "Cantidad" numeric(23,8) DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDVino", "IDVinoComponente")
);

CREATE TABLE IF NOT EXISTS "tbBdgVinoAnalisis" (
    "IDVinoAnalisis" uuid NOT NULL PRIMARY KEY,
    "NVinoAnalisis" varchar(25),
    "IDVino" uuid,
    "IDAnalisis" varchar(10),
    "Fecha" timestamp,
    "Observaciones" text,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgVinoVariable" (
    "IDVinoAnalisis" uuid NOT NULL,
    "IDVariable" varchar(10) NOT NULL,
    "Valor" varchar(100),
    "ValorNumerico" double precision,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDVinoAnalisis", "IDVariable")
);

CREATE TABLE IF NOT EXISTS "tbBdgVinoMaterial" (
    "IDVinoMaterial" uuid NOT NULL PRIMARY KEY,
    "IDVino" uuid,
    "IDArticulo" varchar(25),
    "Fecha" timestamp,
    "Cantidad" numeric(23,8) DEFAULT 0,
    "Precio" numeric(23,8) DEFAULT 0,
    "Vendimia" varchar(10),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The deposit's screen: its unit, its grape capacity, its flags and its barrel stack, its asset.
ALTER TABLE "tbBdgDeposito" ADD COLUMN IF NOT EXISTS "IDUDMedida" varchar(10);
ALTER TABLE "tbBdgDeposito" ADD COLUMN IF NOT EXISTS "CapacidadKg" numeric(23,8) DEFAULT 0;
ALTER TABLE "tbBdgDeposito" ADD COLUMN IF NOT EXISTS "SinLimite" boolean DEFAULT false;
ALTER TABLE "tbBdgDeposito" ADD COLUMN IF NOT EXISTS "TieneSub" boolean DEFAULT false;
ALTER TABLE "tbBdgDeposito" ADD COLUMN IF NOT EXISTS "MultiplesVinos" boolean DEFAULT false;
ALTER TABLE "tbBdgDeposito" ADD COLUMN IF NOT EXISTS "Base" integer;
ALTER TABLE "tbBdgDeposito" ADD COLUMN IF NOT EXISTS "Altura" integer;
ALTER TABLE "tbBdgDeposito" ADD COLUMN IF NOT EXISTS "Cima" integer;
ALTER TABLE "tbBdgDeposito" ADD COLUMN IF NOT EXISTS "Llenado" integer;
ALTER TABLE "tbBdgDeposito" ADD COLUMN IF NOT EXISTS "IDActivo" varchar(25);
ALTER TABLE "tbBdgDeposito" ADD COLUMN IF NOT EXISTS "NoTrazar" boolean DEFAULT false;
ALTER TABLE "tbBdgDeposito" ADD COLUMN IF NOT EXISTS "NoRepresentar" boolean DEFAULT false;
ALTER TABLE "tbBdgDeposito" ADD COLUMN IF NOT EXISTS "JaulonRequerido" boolean DEFAULT false;
ALTER TABLE "tbBdgDeposito" ADD COLUMN IF NOT EXISTS "UsarBarricaComoLote" boolean DEFAULT false;
-- A wine's deposit, filling date, state and origin (enum BdgOrigenVino: by hand, grapes, work order, sales note).
ALTER TABLE "tbBdgVino" ADD COLUMN IF NOT EXISTS "IDDeposito" varchar(10);
ALTER TABLE "tbBdgVino" ADD COLUMN IF NOT EXISTS "Fecha" timestamp;
ALTER TABLE "tbBdgVino" ADD COLUMN IF NOT EXISTS "IDEstadoVino" varchar(10);
ALTER TABLE "tbBdgVino" ADD COLUMN IF NOT EXISTS "Origen" integer DEFAULT 0;
-- The planned operations of a deposit, pending while their state is 0.
ALTER TABLE "tbBdgOperacionPlan" ADD COLUMN IF NOT EXISTS "IDDeposito" varchar(10);
ALTER TABLE "tbBdgOperacionPlan" ADD COLUMN IF NOT EXISTS "Estado" integer DEFAULT 0;

-- The deposits' screen: the deposit with its building, unit and asset.
CREATE OR REPLACE VIEW "frmMntoBdgDeposito" AS
    SELECT d.*, n."DescNave", u."DescUdMedida" AS "DescUDMedida", a."DescActivo"
      FROM "tbBdgDeposito" d
      LEFT JOIN "tbBdgNave" n ON n."IDNave" = d."IDNave"
      LEFT JOIN "tbMaestroUdMedida" u ON u."IDUdMedida" = d."IDUDMedida"
      LEFT JOIN "tbMaestroActivo" a ON a."IDActivo" = d."IDActivo";

-- The wines the deposits hold, with the wine's item, lot and filling date.
CREATE OR REPLACE VIEW "vBdgDepositoVino" AS
    SELECT dv."IDDeposito", dv."IDVino", dv."Cantidad", v."IDArticulo", v."Lote", v."IDAlmacen", v."Fecha"
      FROM "tbBdgDepositoVino" dv
      JOIN "tbBdgVino" v ON v."IDVino" = dv."IDVino";

-- A wine of the origin tree (a root node, IDPdr 0, whole: Prctj 100) in each deposit that holds it:
-- its item, lot, warehouse, deposit, state, quantity and the deposit's capacity, in the deposit's unit,
-- the item's unit and the litres' unit (parameter UDCAMPOLT; no factor between them is kept here, so
-- the three figures are the deposit's quantity), the days it has stood there by the deposit's kind.
CREATE OR REPLACE VIEW "frmBdgOrigenVinoDetalle" AS
    SELECT v."IDVino", 0 AS "IDPdr", v."IDArticulo", a."DescArticulo", v."Lote",
           coalesce(v."IDArticulo", '') || ' | ' || coalesce(v."Lote", '') AS "ArticuloLote",
           v."Fecha", CAST(NULL AS integer) AS "IDAlbaran", CAST(NULL AS varchar(25)) AS "NOperacion",
           CAST(100 AS numeric(23,8)) AS "Prctj", v."IDAlmacen", al."DescAlmacen", coalesce(v."Origen", 0) AS "Origen",
           coalesce(dv."IDDeposito", v."IDDeposito") AS "IDDeposito", d."DescDeposito", coalesce(d."TipoDeposito", 0) AS "TipoDeposito",
           EXISTS (SELECT 1 FROM "tbBdgHistoricoCosteArticuloVino" h JOIN "tbBdgHistoricoCosteArticuloVinoEstancia" e
                    ON e."IDCosteArticuloVino" = h."IDCosteArticuloVino" WHERE h."IDVino" = v."IDVino") AS "TieneCosteEstanciaNave",
           EXISTS (SELECT 1 FROM "tbBdgVinoMaterial" m WHERE m."IDVino" = v."IDVino" AND m."Vendimia" IS NOT NULL) AS "TieneCosteElaboracion",
           EXISTS (SELECT 1 FROM "tbBdgHistoricoCosteArticuloVino" h JOIN "tbBdgHistoricoCosteArticuloVinoInicial" i
                    ON i."IDCosteArticuloVino" = h."IDCosteArticuloVino" WHERE h."IDVino" = v."IDVino") AS "TieneCosteInicial",
           (SELECT p."Valor" FROM "tbParametro" p WHERE p."IDParametro" = 'UDCAMPOLT') AS "IDUDLitros",
           coalesce(dv."Cantidad", 0) AS "QUdLitros",
           d."IDUDMedida" AS "IDUdDeposito", coalesce(dv."Cantidad", 0) AS "QUdDeposito",
           a."IDUDInterna" AS "IDUDVino", coalesce(dv."Cantidad", 0) AS "QUdVino",
           coalesce(d."Capacidad", 0) AS "CapacidadUdVino", coalesce(d."Capacidad", 0) AS "CapacidadUdDeposito",
           coalesce(d."Capacidad", 0) AS "CapacidadUdLitros", coalesce(d."CapacidadKg", 0) AS "CapacidadKg",
           v."IDEstadoVino", e."DescEstadoVino",
           CASE WHEN coalesce(d."TipoDeposito", 0) IN (0, 2) THEN coalesce(CURRENT_DATE - CAST(v."Fecha" AS date), 0) ELSE 0 END AS "DiasD",
           CASE WHEN d."TipoDeposito" = 1 THEN coalesce(CURRENT_DATE - CAST(v."Fecha" AS date), 0) ELSE 0 END AS "DiasBa",
           CASE WHEN d."TipoDeposito" = 3 THEN coalesce(CURRENT_DATE - CAST(v."Fecha" AS date), 0) ELSE 0 END AS "DiasBo",
           CAST(NULL AS integer) AS "Color"
      FROM "tbBdgVino" v
      LEFT JOIN "tbBdgDepositoVino" dv ON dv."IDVino" = v."IDVino"
      LEFT JOIN "tbBdgDeposito" d ON d."IDDeposito" = coalesce(dv."IDDeposito", v."IDDeposito")
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = v."IDArticulo"
      LEFT JOIN "tbMaestroAlmacen" al ON al."IDAlmacen" = v."IDAlmacen"
      LEFT JOIN "tbBdgEstadoVino" e ON e."IDEstadoVino" = v."IDEstadoVino";

-- The wines to choose from (005 frmSelectVino): the wine with its deposit, item, state and filling date.
CREATE OR REPLACE VIEW "frmBdgSelectVinoAnalisis" AS
    SELECT "IDVino", "IDDeposito", "DescDeposito", "IDArticulo", "DescArticulo", "Lote", "IDAlmacen",
           "IDEstadoVino", "DescEstadoVino", "Fecha", "QUdDeposito" AS "Cantidad"
      FROM "frmBdgOrigenVinoDetalle";

-- A deposit's pending planned operations (the origin tree's tab).
CREATE OR REPLACE VIEW "frmBdgOrigenOperPlan" AS
    SELECT o."NOperacionPlan", o."IDTipoOperacion", o."Fecha", o."IDDeposito", o."Estado"
      FROM "tbBdgOperacionPlan" o;

-- The variables of each analysis template, in their order (the last analysis tab's rows).
CREATE OR REPLACE VIEW "vfrmOrigenVinoAnalisisVariable" AS
    SELECT av."IDAnalisis", an."DescAnalisis", av."IDVariable", va."DescVariable", av."Orden", va."Abreviatura",
           va."UdMedida"
      FROM "tbBdgAnalisisVariable" av
      JOIN "tbBdgAnalisis" an ON an."IDAnalisis" = av."IDAnalisis"
      JOIN "tbBdgVariable" va ON va."IDVariable" = av."IDVariable";

-- The shape of the last analysis tab's grid (no rows: the tab fills it).
CREATE OR REPLACE VIEW "frmBdgUltimoAnalisis" AS
    SELECT "IDAnalisis", "DescAnalisis", "IDVariable", "DescVariable", "Orden", "Abreviatura", "UdMedida",
           CAST(NULL AS uuid) AS "IDVino", CAST(NULL AS varchar(100)) AS "Valor",
           CAST(NULL AS double precision) AS "ValorNumerico", CAST(NULL AS timestamp) AS "Fecha"
      FROM "vfrmOrigenVinoAnalisisVariable";

-- The processing costs charged to each wine (its harvest cost lines), with the deposits that hold it.
CREATE OR REPLACE VIEW "frmBdgCosteVendimiaHist" AS
    SELECT m."IDVinoMaterial", m."IDVino", coalesce(dv."IDDeposito", v."IDDeposito") AS "IDDeposito", v."IDArticulo" AS "IDArticuloVino",
           v."Lote", m."Fecha", m."Vendimia", m."IDArticulo", a."DescArticulo", m."Cantidad", m."Precio",
           m."Cantidad" * m."Precio" AS "Importe"
      FROM "tbBdgVinoMaterial" m
      JOIN "tbBdgVino" v ON v."IDVino" = m."IDVino"
      LEFT JOIN "tbBdgDepositoVino" dv ON dv."IDVino" = m."IDVino"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = m."IDArticulo"
     WHERE m."Vendimia" IS NOT NULL;

-- The buildings' stay costs charged to each wine by the cost calculation (the origin tree's tab).
CREATE OR REPLACE VIEW "frmBdgDiagramaEstancia" AS
    SELECT h."IDVino", h."FechaCalculo" AS "FechaInicioCosteNave", h."IDNave", h."IDDeposito", e."IDConceptoCoste", e."Coste"
      FROM "tbBdgHistoricoCosteArticuloVinoEstancia" e
      JOIN "tbBdgHistoricoCosteArticuloVino" h ON h."IDCosteArticuloVino" = e."IDCosteArticuloVino";
