-- 073 Financiero: the postings of the fixed assets that 037 MntoElemAmortizables starts, through the
-- accounting simulation (CISIMUCONT): the write-off ("Dar de Baja": PrcContabilizacionBajaElemento,
-- PrcCrearAsientoBajaElemento) and the partial write-off ("Dar Baja parcial":
-- PrcContabilizacionBajaParcial, PrcCrearAsientoBajaParcial). The element is marked for the run in
-- xTextCheck (IdEnlace the element; CantidadMarca1 the depreciation written off by a partial one).
-- The accounts the views leave empty are the posting templates' (db/app/seed/70_073_ContabilizacionInmovilizado.sql).

-- The purchase invoice lines the element was made from (tbElementoAmortizableFCL), each with its
-- amount in currency A and its account: the asset's value comes out of them.
CREATE OR REPLACE VIEW "NegEnlaceContableBajaElementoFC" AS
SELECT k."IdProcess" AS "IDProcess", f."IDElemento", f."IDFactura", f."IDLineaFactura", l."IDCContable" AS "CContable", f."ImporteA"
  FROM "xTextCheck" k
  JOIN "tbElementoAmortizableFCL" f ON f."IDElemento" = k."IdEnlace"
  LEFT JOIN "tbFacturaCompraLinea" l ON l."IDLineaFactura" = f."IDLineaFactura";

CREATE OR REPLACE VIEW "NegEnlaceContableBajaParcialFC" AS
SELECT * FROM "NegEnlaceContableBajaElementoFC";

-- The element written off: its fund and loss accounts (its group's), what it depreciated, its
-- revalued value, the loss (what is left to depreciate) and the total of its invoice lines.
CREATE OR REPLACE VIEW "SimulacionContableBajaElemento" AS
SELECT k."IdProcess" AS "IDProcess", e."IDElemento" AS "IDDocumento", e."IDElemento", e."DescElemento", e."NFactura",
       g."CCFondoAmortiz", g."CCPerdidasInmov", e."ValorTotalRevalElementoA", e."ValorAmortizadoElementoA",
       coalesce(e."ValorTotalRevalElementoA", 0) - coalesce(e."ValorAmortizadoElementoA", 0) AS "PerdidasInmovA",
       coalesce((SELECT sum(f."ImporteA") FROM "tbElementoAmortizableFCL" f WHERE f."IDElemento" = e."IDElemento"), 0) AS "ImporteA"
  FROM "xTextCheck" k
  JOIN "tbMaestroElementoAmortizable" e ON e."IDElemento" = k."IdEnlace"
  LEFT JOIN "tbMaestroGrupoAmortizacion" g ON g."IDGrupoAmortiz" = e."IDGrupoAmortizacion";

-- The element partly written off, as its depreciation run reads it (the depreciation written off
-- as AmortizacionPendienteA), with its loss account and the total of its invoice lines.
CREATE OR REPLACE VIEW "SimulacionContableBajaParcial" AS
SELECT s.*, g."CCPerdidasInmov",
       coalesce((SELECT sum(f."ImporteA") FROM "tbElementoAmortizableFCL" f WHERE f."IDElemento" = s."IDElemento"), 0) AS "ImporteA"
  FROM "SimulacionContableAmortizacion" s
  LEFT JOIN "tbMaestroGrupoAmortizacion" g ON g."IDGrupoAmortiz" = s."IDGrupoAmortizacion";

-- With analytic accounting (CANALGEST, CANALTIPO), the depreciation run (037 CIAmortizSimu,
-- PrcCrearAsientoAmortizacion) splits each element's charge (and adjustment) over its cost centres
-- (tbMaestroElementoAmortizAnalitica, by their percentage), on its group's expense and fund
-- accounts; a grant's (Subvencion) split goes with its fund.
CREATE OR REPLACE VIEW "vNegEnlaceContableFInversionAnalitico" AS
SELECT s."IDProcess", s."IDElemento", s."IDGrupoAmortizacion", coalesce(e."Subvencion", false) AS "Subvencion",
       s."CCGastoAmortiz" AS "IDCContableGasto", s."CCFondoAmortiz" AS "IDCContableFondo",
       s."CCGastoAmortizPlusvalia" AS "IDCContableGastoPlus", s."CCFondoAmortizPlusvalia" AS "IDCContableFondoPlus",
       a."IdCentroGestion" AS "IDCentroGestion", a."IdCentroCoste" AS "IDCentroCoste",
       (s."AmortizacionPendienteA" + s."AjusteAmortizacionA") * coalesce(a."Porcentaje", 0) / 100 AS "ImporteA",
       (s."AmortizacionPendienteB" + s."AjusteAmortizacionB") * coalesce(a."Porcentaje", 0) / 100 AS "ImporteB"
  FROM "SimulacionContableAmortizacion" s
  JOIN "tbMaestroElementoAmortizable" e ON e."IDElemento" = s."IDElemento"
  JOIN "tbMaestroElementoAmortizAnalitica" a ON a."IDElemento" = s."IDElemento";

-- The same by group (parameter of the depreciation by groups), each centre's shares added up.
CREATE OR REPLACE VIEW "vNegEnlaceContableFInversionAnaliticoGrupo" AS
SELECT v."IDProcess", v."IDGrupoAmortizacion", v."Subvencion", v."IDCContableGasto", v."IDCContableFondo",
       v."IDCContableGastoPlus", v."IDCContableFondoPlus", v."IDCentroGestion", v."IDCentroCoste",
       sum(v."ImporteA") AS "ImporteA", sum(v."ImporteB") AS "ImporteB"
  FROM "vNegEnlaceContableFInversionAnalitico" v
 GROUP BY v."IDProcess", v."IDGrupoAmortizacion", v."Subvencion", v."IDCContableGasto", v."IDCContableFondo",
          v."IDCContableGastoPlus", v."IDCContableFondoPlus", v."IDCentroGestion", v."IDCentroCoste";
