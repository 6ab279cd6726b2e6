-- 005 Bodega: the cellar operations' analyses (BdgCIResultAnalisis), their wine movements (BdgCIMovimientos) and a
-- wine's cost breakdown (frmDesgloseCostes, BDGCOSTE; 064 BdgVino.Coste reads its grids' views).

-- Each analysed value of a wine an operation made (tbBdgVino.NOperacion), with the operation's type and its
-- classification, the wine's deposit and article (Vino).
CREATE OR REPLACE VIEW "frmBdgCIResultAnalisis" AS
SELECT w."IDVinoAnalisis", w."IDVino", vi."NOperacion", o."Fecha" AS "FechaOperacion", o."IDTipoOperacion", t."DescTipoOperacion",
       t."IdClasificacion", c."DescClasificacion", w."IDDeposito" AS "IdDeposito", w."DescDeposito", w."IDArticulo" AS "Vino",
       w."DescArticulo", w."Lote", w."IDAnalisis" AS "IdAnalisis", w."DescAnalisis", w."NVinoAnalisis", w."FechaAnalisis" AS "Fecha",
       vv."IDVariable" AS "IdVariable", v."DescVariable", vv."Valor", vv."ValorNumerico", v."UdMedida", v."Minimo", v."Maximo"
FROM "vBdgCIAnalisiVinoDetallada" w
JOIN "tbBdgVino" vi ON vi."IDVino" = w."IDVino"
JOIN "tbBdgOperacion" o ON o."NOperacion" = vi."NOperacion"
JOIN "tbBdgVinoVariable" vv ON vv."IDVinoAnalisis" = w."IDVinoAnalisis"
LEFT JOIN "tbBdgVariable" v ON v."IDVariable" = vv."IDVariable"
LEFT JOIN "tbBdgTipoOperacion" t ON t."IDTipoOperacion" = o."IDTipoOperacion"
LEFT JOIN "tbBdgClasificacionTipoOp" c ON c."IdClasificacion" = t."IdClasificacion";

-- The operations' wine movements: each wine an operation made (Destino, the quantity the wines that went in gave it)
-- and each wine that went into it (its origin, the quantity it gave), with the operation's type and the kinds of
-- deposit it moves between, the wine's deposit, article and state. No loss or cage is kept for a movement (Merma
-- false, no loss type or cage numbers), and an origin's cost always goes into the wine made (AcumulaCoste, as
-- 064 BdgCosteVino takes it).
CREATE OR REPLACE VIEW "frmBdgCIMovimientos" AS
SELECT m."NOperacion", o."Fecha", o."IDTipoOperacion", t."DescTipoOperacion", t."TipoOrigen", t."TipoDestino", m."Destino",
       m."IDVino", m."Cantidad", vi."IDDeposito", d."DescDeposito", d."IDNave", d."TipoDeposito",
       vi."IDArticulo" AS "IdArticulo", a."DescArticulo", vi."Lote", vi."IDEstadoVino",
       a."IDTipo" AS "IdTipo", a."IDFamilia" AS "IdFamilia", a."IDSubfamilia" AS "IdSubFamilia", a."IDEstado", a."Activo",
       a."IDAnada", a."IDColorVino", a."IDMarcaComercial", a."IDCategoriaVino", a."IDFormato", a."IDEmpresa",
       false AS "Merma", CAST(NULL AS varchar(10)) AS "IDTipoMermaVino", true AS "AcumulaCoste",
       CAST(NULL AS varchar(25)) AS "JaulonDesde", CAST(NULL AS varchar(25)) AS "JaulonHasta"
FROM (SELECT v."NOperacion", v."IDVino", true AS "Destino",
             (SELECT coalesce(sum(e."Cantidad"), 0) FROM "tbBdgVinoEstructura" e WHERE e."IDVino" = v."IDVino") AS "Cantidad"
        FROM "tbBdgVino" v WHERE v."NOperacion" IS NOT NULL
      UNION ALL
      SELECT v."NOperacion", e."IDVinoComponente", false, e."Cantidad"
        FROM "tbBdgVinoEstructura" e JOIN "tbBdgVino" v ON v."IDVino" = e."IDVino"
       WHERE v."NOperacion" IS NOT NULL) m
JOIN "tbBdgOperacion" o ON o."NOperacion" = m."NOperacion"
JOIN "tbBdgVino" vi ON vi."IDVino" = m."IDVino"
LEFT JOIN "tbBdgTipoOperacion" t ON t."IDTipoOperacion" = o."IDTipoOperacion"
LEFT JOIN "tbBdgDeposito" d ON d."IDDeposito" = vi."IDDeposito"
LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = vi."IDArticulo";

-- The cost breakdown's wine: its article (with its unit), lot, warehouse, deposit and state.
CREATE OR REPLACE VIEW "frmBdgDesgloseCoste" AS
SELECT v."IDVino", v."IDArticulo", a."DescArticulo", a."IDUDInterna" AS "IDUdInterna", v."Lote", v."IDAlmacen", v."IDDeposito",
       v."Fecha", v."IDEstadoVino", v."NOperacion"
FROM "tbBdgVino" v
LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = v."IDArticulo";

-- Its grids' lines of a wine: the grape intakes put into it, its materials (a harvest's processing cost names its
-- harvest), centres (a line of no operation is a building's stay, from its run's first day), other costs
-- and wine bought into it; its labour's grid reads frmBdgOperacionMod
-- (63_064_BodegaVinoMOD.sql).
CREATE OR REPLACE VIEW "frmBdgOperacionUva" AS
SELECT l."IDLinea", l."IDVino", e."IDEntrada", e."NEntrada", e."Fecha", l."IDDeposito", l."Cantidad",
       coalesce(e."CosteKgUva", 0) AS "CosteKgUva", l."Cantidad" * coalesce(e."CosteKgUva", 0) AS "Importe"
FROM "tbBdgEntradaDeposito" l
JOIN "tbBdgEntrada" e ON e."IDEntrada" = l."IDEntrada"
WHERE l."IDVino" IS NOT NULL;

CREATE OR REPLACE VIEW "frmBdgOperacionMaterial" AS
SELECT m."IDVinoMaterial", m."IDVino", m."NOperacion", m."Fecha", m."IDArticulo", a."DescArticulo", m."Vendimia",
       m."Cantidad", m."Precio", m."Cantidad" * m."Precio" AS "Importe"
FROM "tbBdgVinoMaterial" m
LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = m."IDArticulo";

CREATE OR REPLACE VIEW "frmBdgOperacionCentro" AS
SELECT c."IDVinoCentro", c."IDVino", c."NOperacion", c."Fecha", c."IDCentro", mc."DescCentro", c."Tiempo", c."Tasa",
       c."ImputarCoste", c."Tiempo" * c."Tasa" AS "Importe", n."IDNave", h."FechaDesde" AS "FechaInicioCosteNave"
FROM "tbBdgVinoCentro" c
LEFT JOIN "tbMaestroCentro" mc ON mc."IDCentro" = c."IDCentro"
LEFT JOIN "tbBdgNave" n ON n."IDCentro" = c."IDCentro" AND c."NOperacion" IS NULL
LEFT JOIN LATERAL (SELECT max(nh."FechaDesde") AS "FechaDesde" FROM "tbBdgNaveHist" nh
                    WHERE nh."IDNave" = n."IDNave" AND nh."FechaHasta" = c."Fecha") h ON true;

-- A wine's other costs (064 BdgVinoVarios, charged by the operations): the sundry, its quantity and rate, by kind,
-- fixed (TipoCosteFV 0) or variable, and whether fiscal; the amount is the quantity by the rate.
CREATE TABLE IF NOT EXISTS "tbBdgVinoVarios" (
    "IDVinoVarios" uuid NOT NULL PRIMARY KEY,
    "IDVino" uuid,
    "NOperacion" varchar(25),
    "IDVarios" varchar(25),
    "Fecha" timestamp,
    "Cantidad" double precision DEFAULT 0,
    "Tasa" double precision DEFAULT 0,
    "ImputarCoste" boolean DEFAULT true,
    "TipoCosteFV" integer DEFAULT 0,
    "Fiscal" boolean DEFAULT true,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE OR REPLACE VIEW "frmBdgOperacionVarios" AS
SELECT *, "Cantidad" * "Tasa" AS "Importe" FROM "tbBdgVinoVarios";

CREATE OR REPLACE VIEW "NegBdgCosteCompraVino" AS
SELECT l."IDLinea", l."IDVino", e."NEntrada", e."Fecha", l."Cantidad", coalesce(e."Precio", 0) AS "Precio",
       l."Cantidad" * coalesce(e."Precio", 0) AS "Importe"
FROM "tbBdgEntradaVinoDeposito" l
JOIN "tbBdgEntradaVino" e ON e."NEntrada" = l."NEntrada"
WHERE l."IDVino" IS NOT NULL;
