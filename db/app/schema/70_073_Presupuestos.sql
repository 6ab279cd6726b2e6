-- 073 Financiero: the budgets (tbPresupuestoAnaliticoCont) as PresupuestoAnaliticoCont reads them by
-- cost centre (its accounts and groupings, frmPresupuestoCentro): each amount with its period as
-- IDMesCierre and the descriptions of its account, grouping and centres.
CREATE OR REPLACE VIEW "vMntoPresupuestoContCentroCoste" AS
SELECT p."IDPresupuesto", p."IDEjercicio", p."IDCContable", c."DescCContable", p."IDAgrupacion", a."DescAgrupacion",
       p."IDCentroCoste", cc."DescCentroCoste", p."IDCentroGestion", cg."DescCentroGestion",
       p."IDPeriodo" AS "IDMesCierre", p."ImporteA", p."ImporteB", p."TipoPresup"
  FROM "tbPresupuestoAnaliticoCont" p
  LEFT JOIN "tbPlanContable" c ON c."IDEjercicio" = p."IDEjercicio" AND c."IDCContable" = p."IDCContable"
  LEFT JOIN "tbMaestroAgrupacion" a ON a."IDAgrupacion" = p."IDAgrupacion"
  LEFT JOIN "tbMaestroCentroCosteAnalitica" cc ON cc."IDCentroCoste" = p."IDCentroCoste"
  LEFT JOIN "tbMaestroCentroGestion" cg ON cg."IDCentroGestion" = p."IDCentroGestion";

-- ... and by grouping (frmPresupuestoAgrupacion): the amounts of a grouping.
CREATE OR REPLACE VIEW "vMntoPresupuestoContAgrupacion" AS
SELECT * FROM "vMntoPresupuestoContCentroCoste" WHERE "IDAgrupacion" IS NOT NULL;

-- ... and as the budget reports read them (023 frmInforme, DataSourceReportsPresupuestosDetalle): each
-- amount with its period and the descriptions of its account, grouping and centres, with the cost
-- centre's analytic levels the report's filter names.
CREATE OR REPLACE VIEW "vMntoPresupuestoInforme" AS
SELECT p."IDEjercicio", p."TipoPresup", p."IDCContable", c."DescCContable", p."IDAgrupacion",
       a."DescAgrupacion", p."IDCentroCoste", cc."DescCentroCoste", cc."IDAnalitica1", cc."IDAnalitica2",
       cc."IDAnalitica3", cc."IDAnalitica4", cc."IDAnalitica5", p."IDCentroGestion", cg."DescCentroGestion",
       p."IDPeriodo", p."ImporteA"
  FROM "tbPresupuestoAnaliticoCont" p
  LEFT JOIN "tbPlanContable" c ON c."IDEjercicio" = p."IDEjercicio" AND c."IDCContable" = p."IDCContable"
  LEFT JOIN "tbMaestroAgrupacion" a ON a."IDAgrupacion" = p."IDAgrupacion"
  LEFT JOIN "tbMaestroCentroCosteAnalitica" cc ON cc."IDCentroCoste" = p."IDCentroCoste"
  LEFT JOIN "tbMaestroCentroGestion" cg ON cg."IDCentroGestion" = p."IDCentroGestion";
