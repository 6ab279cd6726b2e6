-- 005 Bodega: the wines' queries. The treatments given to the wines (BdgCITratamientos: the materials charged
-- to a wine by an operation, 064 BdgVinoMaterial, with the seals' series and range of the material's lot), the
-- machines' time spent on the wines (BdgCIVinoCentro: tbBdgVinoCentro), the labour spent on them (BdgCIVinoMOD:
-- 064 BdgVinoMOD, as 041's work reports write it) and the wines' history (BdgCIHistVino: every wine with its
-- deposit, state, origin and what the deposits hold of it now).

-- A material line names the operation that charged it and the material's lot.
ALTER TABLE "tbBdgVinoMaterial" ADD COLUMN IF NOT EXISTS "NOperacion" varchar(25);
ALTER TABLE "tbBdgVinoMaterial" ADD COLUMN IF NOT EXISTS "Lote" varchar(25);
-- The operation that made a wine (the cellar operations write it) and the day it was taken out of the inventory.
ALTER TABLE "tbBdgVino" ADD COLUMN IF NOT EXISTS "NOperacion" varchar(25);
ALTER TABLE "tbBdgVino" ADD COLUMN IF NOT EXISTS "FechaFueraInventario" timestamp;

-- The machines (centres) an operation used on a wine: the time, its unit, the quantity, the rate and whether
-- the time is charged to the wine's cost, with the incident that stopped it, if any.
CREATE TABLE IF NOT EXISTS "tbBdgVinoCentro" (
    "IDVinoCentro" uuid NOT NULL PRIMARY KEY,
    "IDVino" uuid,
    "NOperacion" varchar(25),
    "IDCentro" varchar(25),
    "IDIncidencia" varchar(10),
    "Fecha" timestamp,
    "Tiempo" double precision DEFAULT 0,
    "UDTiempo" integer DEFAULT 0,
    "Cantidad" double precision DEFAULT 0,
    "Tasa" double precision DEFAULT 0,
    "ImputarCoste" boolean DEFAULT true,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The treatments: each material line of an operation on a wine (harvest cost lines, which name their harvest,
-- are no treatment), with the wine's deposit, item and lot, the operation's type and class, and the series
-- and seal numbers (NDesde to NHasta) of the material's lot.
CREATE OR REPLACE VIEW "frmBdgCITratamientos" AS
    SELECT m."IDVinoMaterial", m."IDVino", m."NOperacion", m."Fecha", o."IDTipoOperacion", t."DescTipoOperacion",
           t."IdClasificacion", v."IDDeposito" AS "IdDeposito", d."DescDeposito", v."IDArticulo" AS "Vino",
           av."DescArticulo" AS "DescVino", v."Lote" AS "LoteVino", m."IDArticulo" AS "Componente",
           ac."DescArticulo" AS "DescComponente", m."Lote", m."Cantidad", ac."IDUDInterna" AS "IDUdInterna",
           l."SeriePrecinta", l."NPrecintaDesde" AS "NDesde", l."NPrecintaHasta" AS "NHasta"
      FROM "tbBdgVinoMaterial" m
      JOIN "tbBdgVino" v ON v."IDVino" = m."IDVino"
      LEFT JOIN "tbBdgDeposito" d ON d."IDDeposito" = v."IDDeposito"
      LEFT JOIN "tbBdgOperacion" o ON o."NOperacion" = m."NOperacion"
      LEFT JOIN "tbBdgTipoOperacion" t ON t."IDTipoOperacion" = o."IDTipoOperacion"
      LEFT JOIN "tbMaestroArticulo" av ON av."IDArticulo" = v."IDArticulo"
      LEFT JOIN "tbMaestroArticulo" ac ON ac."IDArticulo" = m."IDArticulo"
      LEFT JOIN LATERAL (SELECT al."SeriePrecinta", al."NPrecintaDesde", al."NPrecintaHasta" FROM "tbArticuloAlmacenLote" al
                          WHERE al."IDArticulo" = m."IDArticulo" AND al."Lote" = m."Lote"
                          ORDER BY al."IDAlmacen" = v."IDAlmacen" DESC LIMIT 1) l ON true
     WHERE m."Vendimia" IS NULL;

-- The machines' time on the wines, with the operation (its date, or the line's), the wine's item with its
-- type, family and subfamily, its lot and deposit, the centre and incident.
CREATE OR REPLACE VIEW "frmBdgCICentro" AS
    SELECT c."IDVinoCentro", c."IDVino", c."NOperacion", coalesce(o."Fecha", c."Fecha") AS "FechaOperacion",
           o."IDTipoOperacion" AS "TipoOperacion", t."DescTipoOperacion", v."IDArticulo" AS "Articulo", a."DescArticulo",
           v."Lote", a."IDTipo" AS "Tipo", a."IDFamilia" AS "Familia", a."IDSubfamilia" AS "Subfamilia",
           v."IDDeposito" AS "Deposito", d."DescDeposito", d."TipoDeposito", c."IDCentro", ce."DescCentro",
           c."IDIncidencia", i."DescIncidencia", c."Tiempo", c."UDTiempo", c."Cantidad", c."Tasa",
           c."Tiempo" * c."Tasa" AS "Importe", c."ImputarCoste"
      FROM "tbBdgVinoCentro" c
      JOIN "tbBdgVino" v ON v."IDVino" = c."IDVino"
      LEFT JOIN "tbBdgDeposito" d ON d."IDDeposito" = v."IDDeposito"
      LEFT JOIN "tbBdgOperacion" o ON o."NOperacion" = c."NOperacion"
      LEFT JOIN "tbBdgTipoOperacion" t ON t."IDTipoOperacion" = o."IDTipoOperacion"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = v."IDArticulo"
      LEFT JOIN "tbMaestroCentro" ce ON ce."IDCentro" = c."IDCentro"
      LEFT JOIN "tbMaestroIncidencia" i ON i."IDIncidencia" = c."IDIncidencia";

-- The labour on the wines (tbBdgVinoMOD), with the operation, the wine's item, lot and deposit, the worker with
-- his trade, the category and the hour kind.
CREATE OR REPLACE VIEW "frmBdgCIMOD" AS
    SELECT m."IDVinoMOD", m."IDVino", m."NOperacion", coalesce(o."Fecha", m."Fecha") AS "FechaOperacion",
           o."IDTipoOperacion" AS "TipoOperacion", t."DescTipoOperacion", v."IDArticulo" AS "Articulo", a."DescArticulo",
           v."Lote", a."IDTipo" AS "Tipo", a."IDFamilia" AS "Familia", a."IDSubfamilia" AS "Subfamilia",
           v."IDDeposito" AS "Deposito", d."DescDeposito", d."TipoDeposito", m."IDOperario" AS "Operario", op."DescOperario",
           m."IDCategoria" AS "Categoria", ca."DescCategoria", op."IDOficio" AS "Oficio", m."IDHora" AS "Hora", h."DescHora",
           m."Tiempo", m."Tasa", m."Tiempo" * m."Tasa" AS "Importe"
      FROM "tbBdgVinoMOD" m
      JOIN "tbBdgVino" v ON v."IDVino" = m."IDVino"
      LEFT JOIN "tbBdgDeposito" d ON d."IDDeposito" = v."IDDeposito"
      LEFT JOIN "tbBdgOperacion" o ON o."NOperacion" = m."NOperacion"
      LEFT JOIN "tbBdgTipoOperacion" t ON t."IDTipoOperacion" = o."IDTipoOperacion"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = v."IDArticulo"
      LEFT JOIN "tbMaestroOperario" op ON op."IDOperario" = m."IDOperario"
      LEFT JOIN "tbMaestroCategoria" ca ON ca."IDCategoria" = m."IDCategoria"
      LEFT JOIN "tbMaestroHora" h ON h."IDHora" = m."IDHora";

-- The wines' history: every wine, held now or not, with its deposit and kind, item, lot, filling date, state,
-- origin (enum BdgOrigenVino), what the deposits hold of it now and whether the inventories leave it out.
CREATE OR REPLACE VIEW "frmBdgHisVino" AS
    SELECT v."IDVino", v."IDDeposito", d."DescDeposito", coalesce(d."TipoDeposito", 0) AS "TipoDeposito",
           v."IDArticulo", a."DescArticulo", v."Lote", v."IDAlmacen", v."Fecha", v."IDEstadoVino", e."DescEstadoVino",
           coalesce(v."Origen", 0) AS "Origen", v."NEntrada",
           v."NOperacion",
           coalesce((SELECT sum(dv."Cantidad") FROM "tbBdgDepositoVino" dv WHERE dv."IDVino" = v."IDVino"), 0) AS "Cantidad",
           coalesce(v."FueraInventario", false) AS "FueraInventario", v."FechaFueraInventario"
      FROM "tbBdgVino" v
      LEFT JOIN "tbBdgDeposito" d ON d."IDDeposito" = v."IDDeposito"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = v."IDArticulo"
      LEFT JOIN "tbBdgEstadoVino" e ON e."IDEstadoVino" = v."IDEstadoVino";

-- The wines of the treatments' tree (BdgArblTratamientos): each wine with its item and the item's type, family and
-- subfamily, lot, filling date, deposit with its building and kind, the grape intake it was made from and what
-- the deposits hold of it now.
CREATE OR REPLACE VIEW "frmBdgArblTratamientosInfo" AS
    SELECT v."IDVino", v."IDArticulo", a."DescArticulo", a."IDTipo", a."IDFamilia", a."IDSubfamilia", v."Lote", v."Fecha",
           v."IDDeposito", d."IDNave", coalesce(d."TipoDeposito", 0) AS "TipoDeposito", v."IDEntrada",
           coalesce((SELECT sum(dv."Cantidad") FROM "tbBdgDepositoVino" dv WHERE dv."IDVino" = v."IDVino"), 0) AS "Cantidad"
      FROM "tbBdgVino" v
      LEFT JOIN "tbBdgDeposito" d ON d."IDDeposito" = v."IDDeposito"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = v."IDArticulo";
