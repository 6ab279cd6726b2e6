-- 005 Bodega: the buildings (BdgNave) and their diagram of deposits (BdgDgrmNave). A building keeps its centre,
-- whose rate a day is the building's cost, spread over the wines that stood in its deposits (064
-- BdgNave.CrearVinosCentro: their centre lines, tbBdgVinoCentro), each run kept in its history (tbBdgNaveHist);
-- its warehouse and management centre, and the plan's background image. Each deposit keeps its place on the
-- plan; each item its colour there.
ALTER TABLE "tbBdgNave" ADD COLUMN IF NOT EXISTS "IDCentro" varchar(25);
ALTER TABLE "tbBdgNave" ADD COLUMN IF NOT EXISTS "IDAlmacen" varchar(10);
ALTER TABLE "tbBdgNave" ADD COLUMN IF NOT EXISTS "IDCentroGestion" varchar(10);
ALTER TABLE "tbBdgNave" ADD COLUMN IF NOT EXISTS "Imagen" varchar(255);
ALTER TABLE "tbBdgDeposito" ADD COLUMN IF NOT EXISTS "PosX" integer DEFAULT 0;
ALTER TABLE "tbBdgDeposito" ADD COLUMN IF NOT EXISTS "PosY" integer DEFAULT 0;
ALTER TABLE "tbBdgDeposito" ADD COLUMN IF NOT EXISTS "Ancho" integer DEFAULT 50;
ALTER TABLE "tbBdgDeposito" ADD COLUMN IF NOT EXISTS "Alto" integer DEFAULT 60;
ALTER TABLE "tbBdgDeposito" ADD COLUMN IF NOT EXISTS "Bloqueado" boolean DEFAULT false;
ALTER TABLE "tbBdgDeposito" ADD COLUMN IF NOT EXISTS "Color" integer;
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "Color" integer;

CREATE TABLE IF NOT EXISTS "tbBdgNaveHist" (
    "IDNave" varchar(10) NOT NULL,
    "FechaDesde" timestamp NOT NULL,
    "FechaHasta" timestamp,
    "IDCentro" varchar(25),
    "Coste" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDNave", "FechaDesde")
);

-- The wines the building's deposits hold, with the item's colour on the plan.
CREATE OR REPLACE VIEW "frmBdgDgrmNave" AS
    SELECT d."IDNave", dv."IDDeposito", dv."IDVino", v."IDArticulo", v."Lote", d."TipoDeposito", v."IDEstadoVino",
           dv."Cantidad", a."Color"
      FROM "tbBdgDepositoVino" dv
      JOIN "tbBdgDeposito" d ON d."IDDeposito" = dv."IDDeposito"
      JOIN "tbBdgVino" v ON v."IDVino" = dv."IDVino"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = v."IDArticulo"
     WHERE dv."Cantidad" > 0;

-- The items' colours on the plan.
CREATE OR REPLACE VIEW "frmBdgDgrmNaveColor" AS
    SELECT "IDArticulo", "Color" FROM "tbMaestroArticulo";

-- The diagram's filter: each deposit with each wine it holds (item, lot, barrel, state, the item's characteristics).
CREATE OR REPLACE VIEW "frmBdgDgrmNaveDeposito" AS
    SELECT d.*, v."IDBarrica", v."IDArticulo", v."Lote", v."IDEstadoVino", a."IDTipo", a."IDFamilia", a."IDSubfamilia",
           a."IDEstado", a."Activo", a."IDAnada", a."IDColorVino", a."IDMarcaComercial", a."IDCategoriaVino",
           a."IDFormato", a."IDEmpresa"
      FROM "tbBdgDeposito" d
      LEFT JOIN "tbBdgDepositoVino" dv ON dv."IDDeposito" = d."IDDeposito" AND dv."Cantidad" > 0
      LEFT JOIN "tbBdgVino" v ON v."IDVino" = dv."IDVino"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = v."IDArticulo";
