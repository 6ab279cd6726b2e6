-- 023 Diario (the journal screens) on 073's journal (50_073_Financiero.sql): what the journal's
-- own actions read and write.
-- Oficial: an official entry (the journal's "omit non-official entries" and the renumbering
-- check); Exportado: a line exported to another company's journal (the export action).
ALTER TABLE "tbDiarioContable" ADD COLUMN IF NOT EXISTS "Oficial" boolean DEFAULT true,
    ADD COLUMN IF NOT EXISTS "Exportado" boolean DEFAULT false;

-- The lines exported to another company (BBDDDestino) for a year (DiarioContable.
-- ExportarDiarioContable / BorrarDiarioContableExportado).
CREATE TABLE IF NOT EXISTS "tbDiarioContableExportado" (
    "BBDDDestino" varchar(100) NOT NULL,
    "IDApunte" integer NOT NULL,
    "IDEjercicio" varchar(10) NOT NULL,
    "NAsiento" integer,
    "FechaApunte" timestamp,
    "IDTipoApunte" integer,
    "IDCContable" varchar(25),
    "DescApunte" varchar(100),
    "DH" varchar(1),
    "ImpApunteA" double precision DEFAULT 0,
    "ImpApunteB" double precision DEFAULT 0,
    "ImpDebeA" double precision DEFAULT 0,
    "ImpHaberA" double precision DEFAULT 0,
    "ImpDebeB" double precision DEFAULT 0,
    "ImpHaberB" double precision DEFAULT 0,
    "NDocumento" varchar(25),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("BBDDDestino", "IDApunte")
);

-- The views the journal screens read (their grids, searches and lookups).
-- The journal (CIDIARIO and its variants): each line with its account's and year's descriptions,
-- its entry type, whether it has a cost-centre split, and its currency and amount in it under the
-- names the currency regularisation's SQL reads (Divisa, ImpDivisa; 073 GetSqlRegularizacionDivisas).
CREATE OR REPLACE VIEW "vCtlCIDiarioCont" AS
    SELECT d.*, p."DescCContable", p."Analitica", p."Analitica" AS "CuentaAnalitica", e."DescEjercicio", t."DescTipoApunte",
           CASE WHEN EXISTS (SELECT 1 FROM "tbDiarioContableCentro" c WHERE c."IDApunte" = d."IDApunte") THEN 1 ELSE 0 END AS "ExisteDesglose",
           d."IDMoneda" AS "Divisa", d."ImpMoneda" AS "ImpDivisa"
      FROM "tbDiarioContable" d
      LEFT JOIN "tbPlanContable" p ON p."IDEjercicio" = d."IDEjercicio" AND p."IDCContable" = d."IDCContable"
      LEFT JOIN "tbMaestroEjercicio" e ON e."IDEjercicio" = d."IDEjercicio"
      LEFT JOIN "tbMaestroTipoApunte" t ON t."IDTipoApunte" = d."IDTipoApunte";
-- The journal's export (CIDI_EXP) shows the entry type under AbreviaturaIDTipoApunte: the types
-- hold no abbreviation, so it is the type's description.
CREATE OR REPLACE VIEW "vCTLCIDiarioContExportacion" AS SELECT v.*, v."DescTipoApunte" AS "AbreviaturaIDTipoApunte" FROM "vCtlCIDiarioCont" v;
CREATE OR REPLACE VIEW "vNegExtracto" AS SELECT * FROM "vCtlCIDiarioCont";
CREATE OR REPLACE VIEW "vCtlCINotasAsientos" AS SELECT * FROM "vCtlCIDiarioCont";
-- The analytic journal: one row per line and cost centre.
CREATE OR REPLACE VIEW "vCtlCIDiarioContAnalitica" AS
    SELECT v.*, c."IDCentroCoste", c."IDCentroGestion", c."Porcentaje", c."ImporteA", c."ImporteB"
      FROM "vCtlCIDiarioCont" v JOIN "tbDiarioContableCentro" c ON c."IDApunte" = v."IDApunte";
-- The entries to renumber (one row per entry).
CREATE OR REPLACE VIEW "VFrmRenumerarAsientosDiarioContable" AS
    SELECT "IDEjercicio", "NAsiento", MIN("FechaApunte") AS "FechaApunte", COUNT(*) AS "NApuntes"
      FROM "tbDiarioContable" GROUP BY "IDEjercicio", "NAsiento";
-- An account's balance in a year (the entry screen shows it beside the line).
CREATE OR REPLACE VIEW "vFrmAsientoSaldoAB" AS
    SELECT "IDEjercicio", "IDCContable", SUM("ImpApunteA") AS "SaldoA", SUM("ImpApunteB") AS "SaldoB"
      FROM "tbDiarioContable" GROUP BY "IDEjercicio", "IDCContable";
-- Fiscal years, chart of accounts, closing periods and the first and last period of each year.
CREATE OR REPLACE VIEW "frmMntoEjerCont" AS SELECT * FROM "tbMaestroEjercicio";
-- BotonAnalitica: the button column that opens an account's analytic split.
CREATE OR REPLACE VIEW "vCtlMntoPlanCont" AS SELECT p.*, CAST(NULL AS varchar(1)) AS "BotonAnalitica",
    EXISTS (SELECT 1 FROM "tbPlanContableAnalitica" a WHERE a."IDEjercicio" = p."IDEjercicio" AND a."IDCContable" = p."IDCContable") AS "ExisteDesglose"
    FROM "tbPlanContable" p;
CREATE OR REPLACE VIEW "advPlanContableAcum" AS SELECT "IDEjercicio", "IDCContable", "DescCContable" FROM "tbPlanContable";
CREATE OR REPLACE VIEW "vFrmMntoCierreCierre" AS SELECT * FROM "tbMaestroCierre";
CREATE OR REPLACE VIEW "vNegPeriodosLimiteEjercicio" AS
    SELECT "IDEjercicio", MIN("IDMesCierre") AS "MesDesde", MAX("IDMesCierre") AS "MesHasta"
      FROM "tbMaestroCierre" GROUP BY "IDEjercicio";
-- The lines of the predefined entries and the analytic split of the accounts.
CREATE OR REPLACE VIEW "VFrmMntoAsientoPredeterLinea" AS
    SELECT l.*, CASE WHEN EXISTS (SELECT 1 FROM "tbMaestroAsientoPredeterAnalitica" a WHERE a."IDLinea" = l."IDLinea") THEN 1 ELSE 0 END AS "ExisteDesglose"
      FROM "tbMaestroAsientoPredeterLinea" l;
CREATE OR REPLACE VIEW "vFrmMntoPlanContableAnalitica" AS SELECT * FROM "tbPlanContableAnalitica";

-- The new-entry screen's lines (073's view) with the account's analytic and elimination flags
-- its grid shows.
DROP VIEW IF EXISTS "vFrmAsientoNuevo";
CREATE VIEW "vFrmAsientoNuevo" AS
    SELECT d.*, p."DescCContable", p."Analitica" AS "CuentaAnalitica", p."Eliminacion"
      FROM "tbDiarioContable" d
      LEFT JOIN "tbPlanContable" p ON p."IDEjercicio" = d."IDEjercicio" AND p."IDCContable" = d."IDCContable";
-- The custom balance's lines: Tipo, how a line adds up (enumtbTipo: accumulated balance, sum of an identifier, text, ...).
ALTER TABLE "tbPlantillaBalanceInforme" ADD COLUMN IF NOT EXISTS "Tipo" integer DEFAULT 0;
