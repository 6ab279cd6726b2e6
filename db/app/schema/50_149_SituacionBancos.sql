-- 149 SituacionBancos: the bank extracts (CIExtractos: an account's lines of a year, with their
-- value date and reconciliation flags; DiarioContableProvisional.ExtractoCuenta adds the running
-- balances), the provisional journal screens (CIDiarioContProvisional, MntoDiarioContableProvisional)
-- and the choice of internal currency A or B (vMonedaSistema, also read by 023's journal queries).
-- Same conventions as 10_maestros.sql (quoted names in their own case).

CREATE OR REPLACE VIEW "vSituacionBancos" AS
    SELECT d."IDApunte", d."IDEjercicio", d."NAsiento", d."FechaApunte", d."FechaValor", d."IDCContable",
           p."DescCContable", d."DescApunte", d."IDTipoApunte", d."DH",
           d."ImpDebeA", d."ImpHaberA", d."ImpApunteA", d."ImpDebeB", d."ImpHaberB", d."ImpApunteB",
           d."ImpApunteA" AS "SaldoA", d."ImpApunteB" AS "SaldoB",
           d."NDocumento", d."ConciliacionAutomatica", d."ConciliacionManual"
      FROM "tbDiarioContable" d
      LEFT JOIN "tbPlanContable" p ON p."IDEjercicio" = d."IDEjercicio" AND p."IDCContable" = d."IDCContable";

CREATE OR REPLACE VIEW "vDiarioContableProvisional" AS
    SELECT d."IDApunte", d."IDEjercicio", d."NAsiento", d."FechaApunte", d."FechaValor", d."IDTipoApunte",
           d."IDCContable", p."DescCContable", d."DescApunte", d."DH",
           d."ImpApunteA", d."ImpApunteB", d."ImpDebeA", d."ImpHaberA", d."ImpDebeB", d."ImpHaberB",
           d."IDDocumento", d."NDocumento"
      FROM "tbDiarioContableProvisional" d
      LEFT JOIN "tbPlanContable" p ON p."IDEjercicio" = d."IDEjercicio" AND p."IDCContable" = d."IDCContable";

-- The two internal currencies (parameters MONINTA, MONINTB): MONEDA is A or B.
CREATE OR REPLACE VIEW "vMonedaSistema" AS
    SELECT 'A'::varchar(1) AS "MONEDA", m."IDMoneda", m."DescMoneda"
      FROM "tbParametro" pa JOIN "tbMaestroMoneda" m ON m."IDMoneda" = pa."Valor"
     WHERE pa."IDParametro" = 'MONINTA'
    UNION ALL
    SELECT 'B'::varchar(1), m."IDMoneda", m."DescMoneda"
      FROM "tbParametro" pa JOIN "tbMaestroMoneda" m ON m."IDMoneda" = pa."Valor"
     WHERE pa."IDParametro" = 'MONINTB';
