-- 023 Diario: the budgets by account (MPRC, MntoPresupuestoCuenta; 073 PresupuestoAnaliticoCont's
-- detail by account, frmPresupuestoCuenta): each amount of an account's budget (tbPresupuestoAnaliticoCont)
-- with its period as IDMesCierre and the descriptions of its account and centres.
CREATE OR REPLACE VIEW "vMntoPresupuestoCont" AS
SELECT p."IDPresupuesto", p."IDEjercicio", p."IDCContable", c."DescCContable", p."IDCentroCoste", cc."DescCentroCoste",
       p."IDCentroGestion", cg."DescCentroGestion", p."IDPeriodo" AS "IDMesCierre", p."ImporteA", p."ImporteB", p."TipoPresup"
  FROM "tbPresupuestoAnaliticoCont" p
  LEFT JOIN "tbPlanContable" c ON c."IDEjercicio" = p."IDEjercicio" AND c."IDCContable" = p."IDCContable"
  LEFT JOIN "tbMaestroCentroCosteAnalitica" cc ON cc."IDCentroCoste" = p."IDCentroCoste"
  LEFT JOIN "tbMaestroCentroGestion" cg ON cg."IDCentroGestion" = p."IDCentroGestion"
 WHERE p."IDCContable" IS NOT NULL;
