-- 005 Bodega: the deposits' diagrams (BdgDiagramaDeposito; 064 BdgDiagrama, BdgDiagramaDeposito). A diagram has
-- its background image's path and its default design (IDConfiguracion, a BdgDiagramaConfiguracion); each deposit on
-- it keeps its place, size and lock on the drawing.
CREATE TABLE IF NOT EXISTS "tbBdgDiagrama" (
    "IDDiagrama" integer NOT NULL PRIMARY KEY,
    "DescDiagrama" varchar(100),
    "Imagen" varchar(255),
    "IDConfiguracion" uuid,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbBdgDiagramaDeposito" (
    "IDDiagrama" integer NOT NULL REFERENCES "tbBdgDiagrama" ("IDDiagrama") ON DELETE CASCADE,
    "IDDeposito" varchar(10) NOT NULL,
    "X" integer DEFAULT 10,
    "Y" integer DEFAULT 10,
    "Ancho" integer DEFAULT 50,
    "Alto" integer DEFAULT 60,
    "Bloqueado" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDDiagrama", "IDDeposito")
);

-- The deposits of a diagram with what the drawing reads of each (kind, colour, capacity, a barrel stack's shape).
CREATE OR REPLACE VIEW "frmBdgDiagramaDeposito" AS
    SELECT dd."IDDiagrama", dd."IDDeposito", dd."X", dd."Y", dd."Ancho", dd."Alto", dd."Bloqueado",
           d."DescDeposito", d."TipoDeposito", d."Color", d."Capacidad", d."Base", d."Altura", d."Cima",
           d."Disposicion", d."Llenado", d."Orientacion"
      FROM "tbBdgDiagramaDeposito" dd
      JOIN "tbBdgDeposito" d ON d."IDDeposito" = dd."IDDeposito";

-- The wines the diagram's deposits hold, with the item's colour on the drawing.
CREATE OR REPLACE VIEW "frmBdgDiagramaDepositoVino" AS
    SELECT dd."IDDiagrama", dv."IDDeposito", dv."IDVino", v."IDArticulo", v."Lote", d."TipoDeposito", v."IDEstadoVino",
           dv."Cantidad", a."Color"
      FROM "tbBdgDiagramaDeposito" dd
      JOIN "tbBdgDepositoVino" dv ON dv."IDDeposito" = dd."IDDeposito"
      JOIN "tbBdgDeposito" d ON d."IDDeposito" = dv."IDDeposito"
      JOIN "tbBdgVino" v ON v."IDVino" = dv."IDVino"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = v."IDArticulo"
     WHERE dv."Cantidad" > 0;

-- The items' colours on the drawing (IDArticulo, then Color: the screen adds rows in that order).
CREATE OR REPLACE VIEW "frmBdgDiagramaArticuloColor" AS
    SELECT "IDArticulo", "Color" FROM "tbMaestroArticulo";

-- The diagram's filter: each of its deposits with each wine it holds (item, lot, barrel, state, the item's
-- characteristics), painted as the deposits are.
CREATE OR REPLACE VIEW "frmBdgDiagramaDepositoFilterCriteria" AS
    SELECT dd.*, v."IDBarrica", v."IDArticulo", v."Lote", v."IDEstadoVino", a."IDTipo", a."IDFamilia", a."IDSubfamilia",
           a."IDEstado", a."Activo", a."IDAnada", a."IDColorVino", a."IDMarcaComercial", a."IDCategoriaVino",
           a."IDFormato", a."IDEmpresa"
      FROM "frmBdgDiagramaDeposito" dd
      LEFT JOIN "tbBdgDepositoVino" dv ON dv."IDDeposito" = dd."IDDeposito" AND dv."Cantidad" > 0
      LEFT JOIN "tbBdgVino" v ON v."IDVino" = dv."IDVino"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = v."IDArticulo";
