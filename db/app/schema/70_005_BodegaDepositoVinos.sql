-- 005 Bodega: the wines a deposit holds now (a deposit holds more than 0 of them), as the screens and dialogs read them.

-- The wines' analyses along their traceability (BdgCIAnalisisVinoTrazabilidad): the current article's search
-- offers the articles of the current deposit, and the deposit's search the deposits of the current article.
CREATE OR REPLACE VIEW "negBdgDepositoArticulo" AS
    SELECT DISTINCT dv."IDDeposito", v."IDArticulo"
      FROM "tbBdgDepositoVino" dv
      JOIN "tbBdgVino" v ON v."IDVino" = dv."IDVino"
     WHERE dv."Cantidad" > 0;

-- An operation's destination, "Modificar artículo/lote" (frmCambioArticulo) on a wine moved: the other
-- articles of the deposit, with their description.
CREATE OR REPLACE VIEW "frmBdgOperacionArticulo" AS
    SELECT DISTINCT dv."IDDeposito", v."IDArticulo", a."DescArticulo"
      FROM "tbBdgDepositoVino" dv
      JOIN "tbBdgVino" v ON v."IDVino" = dv."IDVino"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = v."IDArticulo"
     WHERE dv."Cantidad" > 0;

-- The deposits' diagram, "Lanzar análisis" on a deposit (frmNuevoAnalisis): its wines, with their article,
-- warehouse, lot and date.
CREATE OR REPLACE VIEW "NegBdgVinoEnDeposito" AS
    SELECT dv."IDDeposito", dv."IDVino", dv."Cantidad", v."IDArticulo", v."IDAlmacen", v."Lote", v."Fecha"
      FROM "tbBdgDepositoVino" dv
      JOIN "tbBdgVino" v ON v."IDVino" = dv."IDVino"
     WHERE dv."Cantidad" > 0;

-- The deposits' diagram, "Desglose de vinos" (frmDesgloseDeposito): the wines a wine was made from
-- (tbBdgVinoEstructura), each with its article and the article's colour on the drawing. No loss is kept for a
-- component: Merma 0, Factor 1.
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "Color" integer;
CREATE OR REPLACE VIEW "vBdgfrmDesgloseDeposito" AS
    SELECT e."IDVino", e."IDVinoComponente", e."Cantidad", CAST(0 AS numeric) AS "Merma", CAST(1 AS numeric) AS "Factor",
           c."IDArticulo", c."Lote", a."Color"
      FROM "tbBdgVinoEstructura" e
      JOIN "tbBdgVino" c ON c."IDVino" = e."IDVinoComponente"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = c."IDArticulo";
