-- 005 Bodega: the vineyard projects' screen (BdgObraFinca, OBRAFINCA) reads the project (044's
-- vFrmMntoObras) and its works and planned resources through views of its own name over 044's.
-- A work's card also shows its billing state and its item's description.
ALTER TABLE "tbObraTrabajo" ADD COLUMN IF NOT EXISTS "EstadoFactura" integer;
CREATE OR REPLACE VIEW "vFrmBdgObraTrabajos" AS
    SELECT v.*, t."EstadoFactura", a."DescArticulo"
      FROM "vFrmObraTrabajos" v
      JOIN "tbObraTrabajo" t ON t."IDTrabajo" = v."IDTrabajo"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = v."IDArticulo";
CREATE OR REPLACE VIEW "vFrmBdgObraTrabajosMultinivel" AS
    SELECT v.*, t."EstadoFactura", a."DescArticulo"
      FROM "vFrmObraTrabajosMultinivel" v
      JOIN "tbObraTrabajo" t ON t."IDTrabajo" = v."IDTrabajo"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = v."IDArticulo";
CREATE OR REPLACE VIEW "vFrmBdgObraMateriales" AS SELECT * FROM "vFrmObraMateriales";
CREATE OR REPLACE VIEW "vFrmBdgObraMOD" AS SELECT * FROM "vFrmObraMOD";
CREATE OR REPLACE VIEW "vFrmBdgObraCentro" AS SELECT * FROM "vFrmObraCentro";
CREATE OR REPLACE VIEW "vFrmBdgObraGastos" AS SELECT * FROM "vFrmObraGastos";
CREATE OR REPLACE VIEW "vFrmBdgObraVarios" AS SELECT * FROM "vFrmObraVarios";
CREATE OR REPLACE VIEW "vFrmBdgObrasTrabajoOperario" AS SELECT * FROM "vFrmObrasTrabajoOperario";
