-- 005 Bodega: the cellar operations (screens BdgOperacion and BdgOperacionPlan on the operation control
-- BdgCtrlOperacion; 064's entities named in OPERACION_REAL and OPERACION_PREVISTA). A real operation
-- (tbBdgOperacion, NOperacion) moves wine between deposits: its origin and destination wines
-- (tbBdgOperacionVino, told apart by Destino), the materials, labour, centres and sundries of the whole
-- operation (tbBdgOperacionMaterial/MOD/Centro/Varios, the material's lots) and those charged to each
-- destination wine (the wine's own lines tbBdgVinoMaterial/MOD/Centro/Varios, the material's lots
-- tbBdgVinoMaterialLote, its analyses), all tied to the operation by NOperacion. A planned operation
-- (tbBdgOperacionPlan, NOperacionPlan) keeps the same lines as plans (tbBdgOperacionVinoPlan,
-- tbBdgOperacionPlanX for the whole operation and tbBdgOperacionVinoPlanX for a destination line).

-- The header of a real operation: the planned operation it came from, the analysis its destination wines
-- take, the sales delivery note that made it, what the work order made, whether the materials, labour,
-- centres and sundries of the whole operation are shared among its wines, and its notes.
ALTER TABLE "tbBdgOperacion" ADD COLUMN IF NOT EXISTS "NOperacionPlan" varchar(25);
ALTER TABLE "tbBdgOperacion" ADD COLUMN IF NOT EXISTS "IDAnalisis" varchar(10);
ALTER TABLE "tbBdgOperacion" ADD COLUMN IF NOT EXISTS "IDAlbaran" integer;
ALTER TABLE "tbBdgOperacion" ADD COLUMN IF NOT EXISTS "CantidadOrden" numeric(23,8) DEFAULT 0;
ALTER TABLE "tbBdgOperacion" ADD COLUMN IF NOT EXISTS "ImputacionRealMaterial" boolean DEFAULT false;
ALTER TABLE "tbBdgOperacion" ADD COLUMN IF NOT EXISTS "ImputacionRealMOD" boolean DEFAULT false;
ALTER TABLE "tbBdgOperacion" ADD COLUMN IF NOT EXISTS "ImputacionRealCentro" boolean DEFAULT false;
ALTER TABLE "tbBdgOperacion" ADD COLUMN IF NOT EXISTS "ImputacionRealVarios" boolean DEFAULT false;
ALTER TABLE "tbBdgOperacion" ADD COLUMN IF NOT EXISTS "Texto" text;

-- The header of a planned operation: the real operation it made, the analysis, the global shares and notes.
ALTER TABLE "tbBdgOperacionPlan" ADD COLUMN IF NOT EXISTS "NOperacion" varchar(25);
ALTER TABLE "tbBdgOperacionPlan" ADD COLUMN IF NOT EXISTS "DescOperacion" varchar(100);
ALTER TABLE "tbBdgOperacionPlan" ADD COLUMN IF NOT EXISTS "IDAnalisis" varchar(10);
ALTER TABLE "tbBdgOperacionPlan" ADD COLUMN IF NOT EXISTS "ImputacionGlobalMat" boolean DEFAULT false;
ALTER TABLE "tbBdgOperacionPlan" ADD COLUMN IF NOT EXISTS "ImputacionGlobalMOD" boolean DEFAULT false;
ALTER TABLE "tbBdgOperacionPlan" ADD COLUMN IF NOT EXISTS "ImputacionGlobalCentro" boolean DEFAULT false;
ALTER TABLE "tbBdgOperacionPlan" ADD COLUMN IF NOT EXISTS "ImputacionGlobalVarios" boolean DEFAULT false;
ALTER TABLE "tbBdgOperacionPlan" ADD COLUMN IF NOT EXISTS "Texto" text;

-- The wines of an operation: an origin line (Destino false) takes Cantidad of its wine (IDVino) out of
-- its deposit; a destination line (Destino true) puts Cantidad of the item and lot into its deposit, the
-- wine it makes (IDVino) set when the operation is saved. QDeposito is the quantity in the deposit's unit,
-- Litros in litres, Merma the waste; IDEstructura the item's structure a production follows, IDBarrica
-- the barrel and IDOrden the work order.
CREATE TABLE IF NOT EXISTS "tbBdgOperacionVino" (
    "IDLineaOperacionVino" uuid NOT NULL PRIMARY KEY,
    "NOperacion" varchar(25),
    "Destino" boolean DEFAULT false,
    "IDVino" uuid,
    "IDDeposito" varchar(10),
    "IDArticulo" varchar(25),
    "Lote" varchar(25),
    "IDAlmacen" varchar(10),
    "IDBarrica" varchar(25),
    "IDEstructura" varchar(25),
    "IDEstadoVino" varchar(10),
    "IDUDMedida" varchar(10),
    "Fecha" timestamp,
    "Cantidad" numeric(23,8) DEFAULT 0,
    "QDeposito" numeric(23,8) DEFAULT 0,
    "Litros" numeric(23,8) DEFAULT 0,
    "Merma" numeric(23,8) DEFAULT 0,
    "IDOrden" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgOperacionVinoPlan" (
    "IDLineaOperacionVinoPlan" uuid NOT NULL PRIMARY KEY,
    "NOperacionPlan" varchar(25),
    "Destino" boolean DEFAULT false,
    "IDVino" uuid,
    "IDDeposito" varchar(10),
    "IDArticulo" varchar(25),
    "Lote" varchar(25),
    "IDAlmacen" varchar(10),
    "IDBarrica" varchar(25),
    "IDEstructura" varchar(25),
    "IDEstadoVino" varchar(10),
    "IDUDMedida" varchar(10),
    "Fecha" timestamp,
    "Cantidad" numeric(23,8) DEFAULT 0,
    "QDeposito" numeric(23,8) DEFAULT 0,
    "Litros" numeric(23,8) DEFAULT 0,
    "Merma" numeric(23,8) DEFAULT 0,
    "IDOrden" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Materials: the item, warehouse, lot and location, the net quantity, the gross one and the waste, the
-- price (real only) and whether the quantity follows the wine's (RecalcularMaterial).
CREATE TABLE IF NOT EXISTS "tbBdgOperacionMaterial" (
    "IDOperacionMaterial" uuid NOT NULL PRIMARY KEY,
    "NOperacion" varchar(25),
    "IDArticulo" varchar(25),
    "IDAlmacen" varchar(10),
    "Lote" varchar(25),
    "Ubicacion" varchar(25),
    "Fecha" timestamp,
    "Cantidad" numeric(23,8) DEFAULT 0,
    "CantidadBruto" numeric(23,8) DEFAULT 0,
    "Merma" numeric(23,8) DEFAULT 0,
    "Precio" numeric(23,8) DEFAULT 0,
    "RecalcularMaterial" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbBdgOperacionPlanMaterial" (
    "IDOperacionPlanMaterial" uuid NOT NULL PRIMARY KEY,
    "NOperacionPlan" varchar(25),
    "IDArticulo" varchar(25),
    "IDAlmacen" varchar(10),
    "Lote" varchar(25),
    "Ubicacion" varchar(25),
    "Fecha" timestamp,
    "Cantidad" numeric(23,8) DEFAULT 0,
    "CantidadBruto" numeric(23,8) DEFAULT 0,
    "Merma" numeric(23,8) DEFAULT 0,
    "RecalcularMaterial" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbBdgOperacionVinoPlanMaterial" (
    "IDOperacionVinoPlanMaterial" uuid NOT NULL PRIMARY KEY,
    "NOperacionPlan" varchar(25),
    "IDLineaOperacionVinoPlan" uuid,
    "IDArticulo" varchar(25),
    "IDAlmacen" varchar(10),
    "Lote" varchar(25),
    "Ubicacion" varchar(25),
    "Fecha" timestamp,
    "Cantidad" numeric(23,8) DEFAULT 0,
    "CantidadBruto" numeric(23,8) DEFAULT 0,
    "Merma" numeric(23,8) DEFAULT 0,
    "RecalcularMaterial" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
-- A wine's material line as an operation charges it.
ALTER TABLE "tbBdgVinoMaterial" ADD COLUMN IF NOT EXISTS "NOperacion" varchar(25);
ALTER TABLE "tbBdgVinoMaterial" ADD COLUMN IF NOT EXISTS "IDAlmacen" varchar(10);
ALTER TABLE "tbBdgVinoMaterial" ADD COLUMN IF NOT EXISTS "Lote" varchar(25);
ALTER TABLE "tbBdgVinoMaterial" ADD COLUMN IF NOT EXISTS "Ubicacion" varchar(25);
ALTER TABLE "tbBdgVinoMaterial" ADD COLUMN IF NOT EXISTS "CantidadBruto" numeric(23,8) DEFAULT 0;
ALTER TABLE "tbBdgVinoMaterial" ADD COLUMN IF NOT EXISTS "Merma" numeric(23,8) DEFAULT 0;
ALTER TABLE "tbBdgVinoMaterial" ADD COLUMN IF NOT EXISTS "RecalcularMaterial" boolean DEFAULT false;

-- The lots a material line takes: lot, location and quantity, with the seals' series and numbers (real).
CREATE TABLE IF NOT EXISTS "tbBdgOperacionMaterialLote" (
    "IDOperacionMaterialLote" uuid NOT NULL PRIMARY KEY,
    "IDOperacionMaterial" uuid,
    "NOperacion" varchar(25),
    "Lote" varchar(25),
    "Ubicacion" varchar(25),
    "Cantidad" numeric(23,8) DEFAULT 0,
    "SeriePrecinta" varchar(25),
    "NDesde" numeric(23,8),
    "NHasta" numeric(23,8),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbBdgVinoMaterialLote" (
    "IDVinoMaterialLote" uuid NOT NULL PRIMARY KEY,
    "IDVinoMaterial" uuid,
    "NOperacion" varchar(25),
    "Lote" varchar(25),
    "Ubicacion" varchar(25),
    "Cantidad" numeric(23,8) DEFAULT 0,
    "SeriePrecinta" varchar(25),
    "NDesde" numeric(23,8),
    "NHasta" numeric(23,8),
    "NDesdePrecinta" numeric(23,8),
    "NHastaPrecinta" numeric(23,8),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbBdgOperacionPlanMaterialLote" (
    "IDOperacionPlanMaterialLote" uuid NOT NULL PRIMARY KEY,
    "IDOperacionPlanMaterial" uuid,
    "NOperacionPlan" varchar(25),
    "Lote" varchar(25),
    "Ubicacion" varchar(25),
    "Cantidad" numeric(23,8) DEFAULT 0,
    "SeriePrecinta" varchar(25),
    "NDesde" numeric(23,8),
    "NHasta" numeric(23,8),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbBdgOperacionVinoPlanMaterialLote" (
    "IDOperacionVinoPlanMaterialLote" uuid NOT NULL PRIMARY KEY,
    "IDOperacionVinoPlanMaterial" uuid,
    "NOperacionPlan" varchar(25),
    "Lote" varchar(25),
    "Ubicacion" varchar(25),
    "Cantidad" numeric(23,8) DEFAULT 0,
    "SeriePrecinta" varchar(25),
    "NDesde" numeric(23,8),
    "NHasta" numeric(23,8),
    "NDesdePrecinta" numeric(23,8),
    "NHastaPrecinta" numeric(23,8),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Labour: the worker, his category, the hour kind and rate (real only) and the time.
CREATE TABLE IF NOT EXISTS "tbBdgOperacionMOD" (
    "IDOperacionMOD" uuid NOT NULL PRIMARY KEY,
    "NOperacion" varchar(25),
    "IDOperario" varchar(10),
    "IDCategoria" varchar(10),
    "IDHora" varchar(10),
    "Fecha" timestamp,
    "Tiempo" double precision DEFAULT 0,
    "Tasa" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbBdgOperacionPlanMOD" (
    "IDOperacionPlanMOD" uuid NOT NULL PRIMARY KEY,
    "NOperacionPlan" varchar(25),
    "IDOperario" varchar(10),
    "IDCategoria" varchar(10),
    "Fecha" timestamp,
    "Tiempo" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbBdgOperacionVinoPlanMOD" (
    "IDOperacionVinoPlanMOD" uuid NOT NULL PRIMARY KEY,
    "NOperacionPlan" varchar(25),
    "IDLineaOperacionVinoPlan" uuid,
    "IDOperario" varchar(10),
    "IDCategoria" varchar(10),
    "Fecha" timestamp,
    "Tiempo" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Centres: the centre, the time and its unit (enumstdUdTiempo), the quantity, the rate (real only) and
-- whether it is charged to the wines' cost.
CREATE TABLE IF NOT EXISTS "tbBdgOperacionCentro" (
    "IDOperacionCentro" uuid NOT NULL PRIMARY KEY,
    "NOperacion" varchar(25),
    "IDCentro" varchar(25),
    "IDIncidencia" varchar(10),
    "Fecha" timestamp,
    "Tiempo" double precision DEFAULT 0,
    "UDTiempo" integer DEFAULT 0,
    "Cantidad" double precision DEFAULT 0,
    "Tasa" double precision DEFAULT 0,
    "PorCantidad" boolean DEFAULT false,
    "ImputarCoste" boolean DEFAULT true,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbBdgOperacionPlanCentro" (
    "IDOperacionPlanCentro" uuid NOT NULL PRIMARY KEY,
    "NOperacionPlan" varchar(25),
    "IDCentro" varchar(25),
    "Fecha" timestamp,
    "Tiempo" double precision DEFAULT 0,
    "UDTiempo" integer DEFAULT 0,
    "Cantidad" double precision DEFAULT 0,
    "PorCantidad" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbBdgOperacionVinoPlanCentro" (
    "IDOperacionVinoPlanCentro" uuid NOT NULL PRIMARY KEY,
    "NOperacionPlan" varchar(25),
    "IDLineaOperacionVinoPlan" uuid,
    "IDCentro" varchar(25),
    "Fecha" timestamp,
    "Tiempo" double precision DEFAULT 0,
    "UDTiempo" integer DEFAULT 0,
    "Cantidad" double precision DEFAULT 0,
    "PorCantidad" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
ALTER TABLE "tbBdgVinoCentro" ADD COLUMN IF NOT EXISTS "PorCantidad" boolean DEFAULT false;

-- Sundries: the sundry, its quantity, rate (real only) and whether it is charged to the wines' cost.
CREATE TABLE IF NOT EXISTS "tbBdgOperacionVarios" (
    "IDOperacionVarios" uuid NOT NULL PRIMARY KEY,
    "NOperacion" varchar(25),
    "IDVarios" varchar(25),
    "Fecha" timestamp,
    "Cantidad" double precision DEFAULT 0,
    "Tasa" double precision DEFAULT 0,
    "ImputarCoste" boolean DEFAULT true,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbBdgOperacionPlanVarios" (
    "IDOperacionPlanVarios" uuid NOT NULL PRIMARY KEY,
    "NOperacionPlan" varchar(25),
    "IDVarios" varchar(25),
    "Fecha" timestamp,
    "Cantidad" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbBdgOperacionVinoPlanVarios" (
    "IDOperacionVinoPlanVarios" uuid NOT NULL PRIMARY KEY,
    "NOperacionPlan" varchar(25),
    "IDLineaOperacionVinoPlan" uuid,
    "IDVarios" varchar(25),
    "Fecha" timestamp,
    "Cantidad" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The analyses a real operation made for its destination wines.
ALTER TABLE "tbBdgVinoAnalisis" ADD COLUMN IF NOT EXISTS "NOperacion" varchar(25);

-- ---------------------------------------------------------------------------------------------------
-- Views. The headers, with their operation type's description, movement and origin/destination kinds.
CREATE OR REPLACE VIEW "frmMntoBdgOperacion" AS
    SELECT o.*, t."DescTipoOperacion", t."TipoMovimiento", t."TipoOrigen", t."TipoDestino",
           f."NOrden", a."DescAnalisis"
      FROM "tbBdgOperacion" o
      LEFT JOIN "tbBdgTipoOperacion" t ON t."IDTipoOperacion" = o."IDTipoOperacion"
      LEFT JOIN "tbOrdenFabricacion" f ON f."IDOrden" = o."IDOrden"
      LEFT JOIN "tbBdgAnalisis" a ON a."IDAnalisis" = o."IDAnalisis";

CREATE OR REPLACE VIEW "frmMntoBdgOperacionPlan" AS
    SELECT o.*, t."DescTipoOperacion", t."TipoMovimiento", t."TipoOrigen", t."TipoDestino", a."DescAnalisis"
      FROM "tbBdgOperacionPlan" o
      LEFT JOIN "tbBdgTipoOperacion" t ON t."IDTipoOperacion" = o."IDTipoOperacion"
      LEFT JOIN "tbBdgAnalisis" a ON a."IDAnalisis" = o."IDAnalisis";

-- The wine lines with the item's description and internal unit, the deposit's description, kind, capacity
-- and occupancy now and whether its barrel is the lot, the work order's number and the wine picker
-- (ArticuloPresente: a wine the deposit holds, chosen in the grid).
CREATE OR REPLACE VIEW "vBdgOperacionVinoLinea" AS
    SELECT l.*, a."DescArticulo", a."IDUDInterna", d."DescDeposito",
           coalesce(d."TipoDeposito", 0) AS "TipoDeposito", coalesce(d."Capacidad", 0) AS "Capacidad",
           coalesce(d."Ocupacion", 0) AS "Ocupacion", coalesce(d."UsarBarricaComoLote", false) AS "UsarBarricaComoLote",
           f."NOrden", CAST(NULL AS uuid) AS "ArticuloPresente"
      FROM "tbBdgOperacionVino" l
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo"
      LEFT JOIN "tbBdgDeposito" d ON d."IDDeposito" = l."IDDeposito"
      LEFT JOIN "tbOrdenFabricacion" f ON f."IDOrden" = l."IDOrden";
CREATE OR REPLACE VIEW "frmBdgOperacionVinoOrigen" AS
    SELECT * FROM "vBdgOperacionVinoLinea" WHERE NOT coalesce("Destino", false);
CREATE OR REPLACE VIEW "frmBdgOperacionVinoDestino" AS
    SELECT * FROM "vBdgOperacionVinoLinea" WHERE coalesce("Destino", false);

CREATE OR REPLACE VIEW "vBdgOperacionVinoPlanLinea" AS
    SELECT l.*, a."DescArticulo", a."IDUDInterna", d."DescDeposito",
           coalesce(d."TipoDeposito", 0) AS "TipoDeposito", coalesce(d."Capacidad", 0) AS "Capacidad",
           coalesce(d."Ocupacion", 0) AS "Ocupacion", coalesce(d."UsarBarricaComoLote", false) AS "UsarBarricaComoLote",
           f."NOrden", CAST(NULL AS uuid) AS "ArticuloPresente"
      FROM "tbBdgOperacionVinoPlan" l
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo"
      LEFT JOIN "tbBdgDeposito" d ON d."IDDeposito" = l."IDDeposito"
      LEFT JOIN "tbOrdenFabricacion" f ON f."IDOrden" = l."IDOrden";
CREATE OR REPLACE VIEW "frmBdgOperacionVinoPlanOrigen" AS
    SELECT * FROM "vBdgOperacionVinoPlanLinea" WHERE NOT coalesce("Destino", false);
CREATE OR REPLACE VIEW "frmBdgOperacionVinoPlanDestino" AS
    SELECT * FROM "vBdgOperacionVinoPlanLinea" WHERE coalesce("Destino", false);

-- Material lines with the item's description and unit, whether it is kept by lots and is a seal, and how
-- many lots the line takes (NumLotes).
CREATE OR REPLACE VIEW "frmBdgOperacionGlobalMaterial" AS
    SELECT m.*, a."DescArticulo", a."IDUDInterna", coalesce(a."GestionStockPorLotes", false) AS "GestionStockPorLotes",
           coalesce((SELECT fa."Precinta" FROM "tbMaestroFamilia" fa WHERE fa."IDTipo" = a."IDTipo" AND fa."IDFamilia" = a."IDFamilia"), false) AS "Precinta",
           (SELECT count(*) FROM "tbBdgOperacionMaterialLote" x WHERE x."IDOperacionMaterial" = m."IDOperacionMaterial") AS "NumLotes"
      FROM "tbBdgOperacionMaterial" m LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = m."IDArticulo";
CREATE OR REPLACE VIEW "frmBdgOperacionVinoMaterial" AS
    SELECT m.*, a."DescArticulo", a."IDUDInterna", coalesce(a."GestionStockPorLotes", false) AS "GestionStockPorLotes",
           coalesce((SELECT fa."Precinta" FROM "tbMaestroFamilia" fa WHERE fa."IDTipo" = a."IDTipo" AND fa."IDFamilia" = a."IDFamilia"), false) AS "Precinta",
           (SELECT count(*) FROM "tbBdgVinoMaterialLote" x WHERE x."IDVinoMaterial" = m."IDVinoMaterial") AS "NumLotes"
      FROM "tbBdgVinoMaterial" m LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = m."IDArticulo"
     WHERE m."NOperacion" IS NOT NULL;
CREATE OR REPLACE VIEW "frmBdgOperacionPlanMaterial" AS
    SELECT m.*, a."DescArticulo", a."IDUDInterna", coalesce(a."GestionStockPorLotes", false) AS "GestionStockPorLotes",
           coalesce((SELECT fa."Precinta" FROM "tbMaestroFamilia" fa WHERE fa."IDTipo" = a."IDTipo" AND fa."IDFamilia" = a."IDFamilia"), false) AS "Precinta",
           (SELECT count(*) FROM "tbBdgOperacionPlanMaterialLote" x WHERE x."IDOperacionPlanMaterial" = m."IDOperacionPlanMaterial") AS "NumLotes"
      FROM "tbBdgOperacionPlanMaterial" m LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = m."IDArticulo";
CREATE OR REPLACE VIEW "frmBdgOperacionVinoPlanMaterial" AS
    SELECT m.*, a."DescArticulo", a."IDUDInterna", coalesce(a."GestionStockPorLotes", false) AS "GestionStockPorLotes",
           coalesce((SELECT fa."Precinta" FROM "tbMaestroFamilia" fa WHERE fa."IDTipo" = a."IDTipo" AND fa."IDFamilia" = a."IDFamilia"), false) AS "Precinta",
           (SELECT count(*) FROM "tbBdgOperacionVinoPlanMaterialLote" x WHERE x."IDOperacionVinoPlanMaterial" = m."IDOperacionVinoPlanMaterial") AS "NumLotes"
      FROM "tbBdgOperacionVinoPlanMaterial" m LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = m."IDArticulo";

-- The lots as they are kept.
CREATE OR REPLACE VIEW "frmBdgOperacionGlobalMaterialLote" AS SELECT * FROM "tbBdgOperacionMaterialLote";
CREATE OR REPLACE VIEW "frmBdgOperacionVinoMaterialLote" AS SELECT * FROM "tbBdgVinoMaterialLote" WHERE "NOperacion" IS NOT NULL;
CREATE OR REPLACE VIEW "frmBdgOperacionPlanMaterialLote" AS SELECT * FROM "tbBdgOperacionPlanMaterialLote";
CREATE OR REPLACE VIEW "frmBdgOperacionVinoPlanMaterialLote" AS SELECT * FROM "tbBdgOperacionVinoPlanMaterialLote";

-- Labour lines with the worker's, category's and hour kind's descriptions.
CREATE OR REPLACE VIEW "frmBdgOperacionGlobalMOD" AS
    SELECT m.*, o."DescOperario", c."DescCategoria", h."DescHora"
      FROM "tbBdgOperacionMOD" m
      LEFT JOIN "tbMaestroOperario" o ON o."IDOperario" = m."IDOperario"
      LEFT JOIN "tbMaestroCategoria" c ON c."IDCategoria" = m."IDCategoria"
      LEFT JOIN "tbMaestroHora" h ON h."IDHora" = m."IDHora";
CREATE OR REPLACE VIEW "frmBdgOperacionVinoMOD" AS
    SELECT m.*, o."DescOperario", c."DescCategoria", h."DescHora"
      FROM "tbBdgVinoMOD" m
      LEFT JOIN "tbMaestroOperario" o ON o."IDOperario" = m."IDOperario"
      LEFT JOIN "tbMaestroCategoria" c ON c."IDCategoria" = m."IDCategoria"
      LEFT JOIN "tbMaestroHora" h ON h."IDHora" = m."IDHora"
     WHERE m."NOperacion" IS NOT NULL;
CREATE OR REPLACE VIEW "frmBdgOperacionPlanMOD" AS
    SELECT m.*, o."DescOperario", c."DescCategoria"
      FROM "tbBdgOperacionPlanMOD" m
      LEFT JOIN "tbMaestroOperario" o ON o."IDOperario" = m."IDOperario"
      LEFT JOIN "tbMaestroCategoria" c ON c."IDCategoria" = m."IDCategoria";
CREATE OR REPLACE VIEW "frmBdgOperacionVinoPlanMOD" AS
    SELECT m.*, o."DescOperario", c."DescCategoria"
      FROM "tbBdgOperacionVinoPlanMOD" m
      LEFT JOIN "tbMaestroOperario" o ON o."IDOperario" = m."IDOperario"
      LEFT JOIN "tbMaestroCategoria" c ON c."IDCategoria" = m."IDCategoria";

-- Centre lines with the centre's description.
CREATE OR REPLACE VIEW "frmBdgOperacionGlobalCentro" AS
    SELECT m.*, c."DescCentro" FROM "tbBdgOperacionCentro" m LEFT JOIN "tbMaestroCentro" c ON c."IDCentro" = m."IDCentro";
CREATE OR REPLACE VIEW "frmBdgOperacionVinoCentro" AS
    SELECT m.*, c."DescCentro" FROM "tbBdgVinoCentro" m LEFT JOIN "tbMaestroCentro" c ON c."IDCentro" = m."IDCentro"
     WHERE m."NOperacion" IS NOT NULL;
CREATE OR REPLACE VIEW "frmBdgOperacionPlanCentro" AS
    SELECT m.*, c."DescCentro" FROM "tbBdgOperacionPlanCentro" m LEFT JOIN "tbMaestroCentro" c ON c."IDCentro" = m."IDCentro";
CREATE OR REPLACE VIEW "frmBdgOperacionVinoPlanCentro" AS
    SELECT m.*, c."DescCentro" FROM "tbBdgOperacionVinoPlanCentro" m LEFT JOIN "tbMaestroCentro" c ON c."IDCentro" = m."IDCentro";

-- Sundry lines with the sundry's description.
CREATE OR REPLACE VIEW "frmBdgOperacionGlobalVarios" AS
    SELECT m.*, v."DescVarios" FROM "tbBdgOperacionVarios" m LEFT JOIN "tbMaestroVarios" v ON v."IDVarios" = m."IDVarios";
CREATE OR REPLACE VIEW "frmBdgOperacionVinoVarios" AS
    SELECT m.*, v."DescVarios" FROM "tbBdgVinoVarios" m LEFT JOIN "tbMaestroVarios" v ON v."IDVarios" = m."IDVarios"
     WHERE m."NOperacion" IS NOT NULL;
CREATE OR REPLACE VIEW "frmBdgOperacionPlanVarios" AS
    SELECT m.*, v."DescVarios" FROM "tbBdgOperacionPlanVarios" m LEFT JOIN "tbMaestroVarios" v ON v."IDVarios" = m."IDVarios";
CREATE OR REPLACE VIEW "frmBdgOperacionVinoPlanVarios" AS
    SELECT m.*, v."DescVarios" FROM "tbBdgOperacionVinoPlanVarios" m LEFT JOIN "tbMaestroVarios" v ON v."IDVarios" = m."IDVarios";

-- The analyses of the destination wines, with the analysis' description, and their values by variable
-- with the variable's description and the operation they belong to.
CREATE OR REPLACE VIEW "frmBdgOperacionVinoAnalisis" AS
    SELECT va.*, an."DescAnalisis"
      FROM "tbBdgVinoAnalisis" va LEFT JOIN "tbBdgAnalisis" an ON an."IDAnalisis" = va."IDAnalisis"
     WHERE va."NOperacion" IS NOT NULL;
CREATE OR REPLACE VIEW "frmBdgOperacionVinoVariable" AS
    SELECT vv.*, va."NOperacion", va."IDVino", va."IDAnalisis", v."DescVariable"
      FROM "tbBdgVinoVariable" vv
      JOIN "tbBdgVinoAnalisis" va ON va."IDVinoAnalisis" = vv."IDVinoAnalisis"
      LEFT JOIN "tbBdgVariable" v ON v."IDVariable" = vv."IDVariable"
     WHERE va."NOperacion" IS NOT NULL;
