-- 023 Diario: the consolidated journals (CIDI_CON, CIDI_CONANA, CIDI_ELI) on 073's journal and
-- consolidation master (50_073_Financiero.sql).

-- The consolidation master (Consolidacion.ConsolidacionInsert): beside the group year, the company
-- (its database) and the company's year, the company's name, its database's name and schema (the
-- consolidation reads the company's journal there).
ALTER TABLE "tbMaestroConsolidacion" ADD COLUMN IF NOT EXISTS "DescEmpresaConsolidacion" varchar(100),
    ADD COLUMN IF NOT EXISTS "DataBaseNameConsolidacion" varchar(200),
    ADD COLUMN IF NOT EXISTS "Esquema" varchar(50);

-- A line of a group (consolidation or elimination) year says where it comes from: the company's
-- database (IDBBDDConsolidacion), the company (IDEmpresaConsolidacion: the database's ID as text,
-- or the name of a company outside the system, whose lines carry no database) and the company's
-- year (IDEjercicioConsolidacion). Eliminacion marks the lines of the elimination journal that
-- eliminate an intercompany balance.
ALTER TABLE "tbDiarioContable" ADD COLUMN IF NOT EXISTS "IDBBDDConsolidacion" uuid,
    ADD COLUMN IF NOT EXISTS "IDEmpresaConsolidacion" varchar(100),
    ADD COLUMN IF NOT EXISTS "IDEjercicioConsolidacion" varchar(10),
    ADD COLUMN IF NOT EXISTS "Eliminacion" boolean DEFAULT false;

-- The company and company-year lookups of the consolidated journals (entity Consolidacion).
CREATE OR REPLACE VIEW "frmDiarioConsEmpresasConsolidacion" AS
    SELECT DISTINCT "IDEmpresaConsolidacion", "DescEmpresaConsolidacion" FROM "tbMaestroConsolidacion";
CREATE OR REPLACE VIEW "frmDiarioConsEjerEmpresasConsolidacion" AS
    SELECT DISTINCT "IDEjercicioConsolidacion" FROM "tbMaestroConsolidacion" WHERE "IDEjercicioConsolidacion" IS NOT NULL;

-- The consolidated journal: each line of a group year with its account's, year's and entry type's
-- descriptions, its cost-centre split flag and the name of the company it comes from.
CREATE OR REPLACE VIEW "vCtlCIDiarioContConsolidacion" AS
    SELECT d.*, p."DescCContable", p."Analitica", p."Analitica" AS "CuentaAnalitica", e."DescEjercicio", t."DescTipoApunte",
           CASE WHEN EXISTS (SELECT 1 FROM "tbDiarioContableCentro" c WHERE c."IDApunte" = d."IDApunte") THEN 1 ELSE 0 END AS "ExisteDesglose",
           COALESCE((SELECT MAX(m."DescEmpresaConsolidacion") FROM "tbMaestroConsolidacion" m
                      WHERE m."IDEmpresaConsolidacion" = d."IDBBDDConsolidacion"), d."IDEmpresaConsolidacion") AS "DescEmpresaConsolidacion"
      FROM "tbDiarioContable" d
      LEFT JOIN "tbPlanContable" p ON p."IDEjercicio" = d."IDEjercicio" AND p."IDCContable" = d."IDCContable"
      LEFT JOIN "tbMaestroEjercicio" e ON e."IDEjercicio" = d."IDEjercicio"
      LEFT JOIN "tbMaestroTipoApunte" t ON t."IDTipoApunte" = d."IDTipoApunte";
-- The consolidated analytic journal: one row per line and cost centre (a line with no split once,
-- with no centre).
CREATE OR REPLACE VIEW "vCTLCIDiarioContConsolidacionAnalitico" AS
    SELECT v.*, c."IDCentroCoste", c."IDCentroGestion", c."Porcentaje", c."ImporteA", c."ImporteB"
      FROM "vCtlCIDiarioContConsolidacion" v LEFT JOIN "tbDiarioContableCentro" c ON c."IDApunte" = v."IDApunte";
-- The elimination journal (its lines carry Eliminacion).
CREATE OR REPLACE VIEW "vCtlCIDiarioContEliminacion" AS SELECT * FROM "vCtlCIDiarioContConsolidacion";

-- The consolidation and elimination years linked to each year (the consolidation dialog of the
-- years' screen): a consolidation year names its elimination year (IDEjercicioEliminacion); an
-- elimination year takes the consolidation year that names it.
CREATE OR REPLACE VIEW "vConsolidacionEjerciciosAsociados" AS
    SELECT e."IDEjercicio", e."DescEjercicio", e."Consolidacion", e."Eliminacion",
           el."IDEjercicio" AS "IDEjercicioEliminacion", el."DescEjercicio" AS "DescEjercicioEliminacion",
           co."IDEjercicio" AS "IDEjercicioConsolidacion", co."DescEjercicio" AS "DescEjercicioConsolidacion"
      FROM "tbMaestroEjercicio" e
      LEFT JOIN "tbMaestroEjercicio" el ON e."Consolidacion" AND el."IDEjercicio" = e."IDEjercicioEliminacion"
      LEFT JOIN LATERAL (SELECT c."IDEjercicio", c."DescEjercicio" FROM "tbMaestroEjercicio" c
                          WHERE e."Eliminacion" AND c."Consolidacion" AND c."IDEjercicioEliminacion" = e."IDEjercicio"
                          ORDER BY c."IDEjercicio" LIMIT 1) co ON true;

-- The cost-centre splits of the predefined entries' lines, by entry (AnaliticaND's default
-- relation, which the elimination journal loads).
CREATE OR REPLACE VIEW "VFrmMntoAnaliticaPredeter" AS
    SELECT a.*, l."IDTipoAsiento", l."IDCContable"
      FROM "tbMaestroAsientoPredeterAnalitica" a JOIN "tbMaestroAsientoPredeterLinea" l ON l."IDLinea" = a."IDLinea";

-- The journal lines of each year with their cost centres (the consolidation's check that the
-- group has the centres its companies' lines use).
CREATE OR REPLACE VIEW "vProcesoConsolidacionAnalitica" AS
    SELECT d."IDEjercicio", d."IDApunte", d."IDCContable", c."IDCentroCoste", c."IDCentroGestion", c."ImporteA", c."ImporteB"
      FROM "tbDiarioContable" d JOIN "tbDiarioContableCentro" c ON c."IDApunte" = d."IDApunte";

-- The collections and payments the bank reconciliation shows beside a movement (its detail tabs).
CREATE OR REPLACE VIEW "frmCobros" AS SELECT c.* FROM "tbCobro" c;
CREATE OR REPLACE VIEW "frmPagos" AS SELECT p.* FROM "tbPago" p;
