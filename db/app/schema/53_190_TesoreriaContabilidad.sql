-- 190 TesoreriaContabilidad: the leasing debt against its pending instalments (CISaldoLeasing). A
-- leasing is a periodic payment (tbPagoPeriodico, 50_073/52_056) that finances a fixed asset
-- (IDInmovilizado: tbMaestroInmovilizado, 50_037) through an own bank, with the ledger accounts of
-- its short and long term debt; its instalments are payments (tbPago) of that periodic payment
-- (IDPagoPeriodo) with their amount (ImpCuota). After 52_056_SimulacionTesoreria.sql.
ALTER TABLE "tbPagoPeriodico" ADD COLUMN IF NOT EXISTS "IDInmovilizado" varchar(25);
ALTER TABLE "tbPagoPeriodico" ADD COLUMN IF NOT EXISTS "CCDeudaCorto" varchar(25);
ALTER TABLE "tbPagoPeriodico" ADD COLUMN IF NOT EXISTS "CCDeudaLargo" varchar(25);
ALTER TABLE "tbPago" ADD COLUMN IF NOT EXISTS "IDPagoPeriodo" integer;
ALTER TABLE "tbPago" ADD COLUMN IF NOT EXISTS "ImpCuota" double precision DEFAULT 0;

-- One row per leasing, with the figures the comparison fills: at a date
-- (DiarioContable.RecuperarSaldoLeasing) its pending instalments (SaldoCartera), the balances of
-- its debt accounts (DeudaCorto, DeudaLargo), their total (TotalConta) and the difference; with no
-- date (RecuperarSaldo, as a ledger comparison: CCFantomas and CCCCCExistencias name the two debt
-- accounts) SaldoContable, TotalContabilidad and DiferenciaCarteraConta, over the instalments
-- still unpaid (SaldoCartera).
CREATE OR REPLACE VIEW "vCtlCIComparacionSaldoLeasing" AS
    SELECT pp."IDPagoPeriodico" AS "ID", pp."IDPagoPeriodico", pp."DescPagoPeriodico" AS "DescPago", pp."IDProveedor",
           pp."IDBancoPropio", pp."IDInmovilizado", i."DescInmovilizado", pp."CCDeudaCorto", pp."CCDeudaLargo",
           pp."CCDeudaCorto" AS "CCFantomas", NULL::varchar(25) AS "CCCDCExistencias",
           pp."CCDeudaLargo" AS "CCCCCExistencias", NULL::varchar(25) AS "CCExistenciasTransitoria",
           NULL::varchar(25) AS "CCEfectosCliente", NULL::varchar(25) AS "CCEfectosGestionCobros",
           COALESCE((SELECT SUM(p."ImpCuota") FROM "tbPago" p WHERE p."IDPagoPeriodo" = pp."IDPagoPeriodico"
                        AND COALESCE(p."Situacion", 0) = 0), 0) AS "SaldoCartera",
           CAST(0 AS double precision) AS "SaldoContable", CAST(0 AS double precision) AS "SaldoContableEfectos",
           CAST(0 AS double precision) AS "SaldoContableGestionCobros", CAST(0 AS double precision) AS "TotalContabilidad",
           CAST(0 AS double precision) AS "DiferenciaCarteraConta",
           CAST(0 AS double precision) AS "DeudaCorto", CAST(0 AS double precision) AS "DeudaLargo",
           CAST(0 AS double precision) AS "TotalConta", CAST(0 AS double precision) AS "Diferencia"
      FROM "tbPagoPeriodico" pp
      LEFT JOIN "tbMaestroInmovilizado" i ON i."IDInmovilizado" = pp."IDInmovilizado"
     WHERE pp."IDInmovilizado" IS NOT NULL;
