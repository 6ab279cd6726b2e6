-- 023 Diario: the journal's "Ver Orden Fabricación" on a line of a product's entry or exit
-- (CIDiarioContBase.AccionGridAbrirOrdenFabricacion, IDDocumento the movement line): each movement
-- line of a work order's report (081's tbOFControlEstructura) with the report's order.
CREATE OR REPLACE VIEW "vMovimientosControl" AS
SELECT ce."IDLineaMovimiento", ce."IDMovimiento", c."IDOFControl", c."IDOrden", c."NOrden"
  FROM "tbOFControlEstructura" ce
  JOIN "tbOFControl" c ON c."IDOFControl" = ce."IDOFControl"
 WHERE ce."IDLineaMovimiento" IS NOT NULL;

-- The analytic level of a cost centre, by which the custom balance's dialog (FrmBalancePreImpresion)
-- fills its level ranges (the first level where none is given).
ALTER TABLE "tbMaestroCentroCosteAnalitica" ADD COLUMN IF NOT EXISTS "NumNivel" integer DEFAULT 1;
