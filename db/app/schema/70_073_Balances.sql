-- 073 Financiero: the balances that the accumulated custom balance (023 CIDIARIO "Balance
-- Personalizado", FrmBalancePreImpresion) reads through DiarioContable.CuentaSaldoGeneralPorMeses.
-- Its column of the year's period p (IDMesCierre p, from 1) reads [p-1] and its last one Saldo
-- (EvaluadorBalance.GetCampoSaldo), so [k] is each account's balance from the opening to the end
-- of period k+1, with its debit (kD) and credit (kH), and Saldo the whole year's; by the entry's
-- period (tbDiarioContable.Mes) or its closing period (MesCierre, the "Cierre" views), in
-- currency A or B, the names GetViewNameCuentaSaldoGeneralPorMeses composes.

-- The four are one view each of currency (A, B) and period column (Mes, MesCierre).
DO $$
DECLARE
    v record;
    cols text;
BEGIN
    FOR v IN SELECT * FROM (VALUES ('A', 'Mes', ''), ('B', 'Mes', ''), ('A', 'MesCierre', 'Cierre'), ('B', 'MesCierre', 'Cierre')) AS t(moneda, mes, nombre) LOOP
        SELECT string_agg(format('SUM(CASE WHEN d.%1$I <= %2$s THEN d.%3$I ELSE 0 END) AS %4$I, '
                                 'SUM(CASE WHEN d.%1$I <= %2$s THEN d.%5$I ELSE 0 END) AS %6$I, '
                                 'SUM(CASE WHEN d.%1$I <= %2$s THEN d.%7$I ELSE 0 END) AS %8$I',
                                 v.mes, k + 1, 'ImpApunte' || v.moneda, k::text, 'ImpDebe' || v.moneda, k || 'D',
                                 'ImpHaber' || v.moneda, k || 'H'), ', ' ORDER BY k)
          INTO cols FROM generate_series(0, 12) AS k;
        EXECUTE format('CREATE OR REPLACE VIEW %I AS SELECT d."IDEjercicio", d."IDCContable" AS "Cuenta", %s, '
                       'SUM(d.%I) AS "Saldo", SUM(d.%I) AS "SaldoD", SUM(d.%I) AS "SaldoH" '
                       'FROM "tbDiarioContable" d GROUP BY d."IDEjercicio", d."IDCContable"',
                       'vFrmBalancePreImpresionPorMes' || v.nombre || v.moneda, cols,
                       'ImpApunte' || v.moneda, 'ImpDebe' || v.moneda, 'ImpHaber' || v.moneda);
    END LOOP;
END
$$;

-- With a cost or management centre range (the "CC" views) or an analytic level range (the
-- "NivelAnalitica" ones) the balance reads the journal's lines by their centres: each centre's share
-- (tbDiarioContableCentro) with its line's sign, as DiarioContable's analytic queries take it, by
-- IDCentroCoste and IDCentroGestion, and the levels of the cost centre (IDAnalitica1 to 5), which
-- the range filters (ConfigurarConsultaAnalitica) name; the code reads no debit or credit of them.
DO $$
DECLARE
    v record;
    cols text;
BEGIN
    FOR v IN SELECT * FROM (VALUES ('A'), ('B')) AS m(moneda)
             CROSS JOIN (VALUES ('Mes', ''), ('MesCierre', 'Cierre')) AS p(mes, nombre)
             CROSS JOIN (VALUES ('CC', ''),
                                ('NivelAnalitica', ', a."IDAnalitica1", a."IDAnalitica2", a."IDAnalitica3", a."IDAnalitica4", a."IDAnalitica5"'))
                        AS n(analitica, niveles) LOOP
        SELECT string_agg(format('SUM(CASE WHEN d.%1$I <= %2$s THEN ABS(c.%3$I) * SIGN(d.%4$I) ELSE 0 END) AS %5$I',
                                 v.mes, k + 1, 'Importe' || v.moneda, 'ImpApunte' || v.moneda, k::text), ', ' ORDER BY k)
          INTO cols FROM generate_series(0, 12) AS k;
        EXECUTE format('CREATE OR REPLACE VIEW %I AS SELECT d."IDEjercicio", d."IDCContable" AS "Cuenta", '
                       'c."IDCentroCoste", c."IDCentroGestion"%s, %s, SUM(ABS(c.%I) * SIGN(d.%I)) AS "Saldo" '
                       'FROM "tbDiarioContable" d INNER JOIN "tbDiarioContableCentro" c ON c."IDApunte" = d."IDApunte" '
                       'LEFT JOIN "tbMaestroCentroCosteAnalitica" a ON a."IDCentroCoste" = c."IDCentroCoste" '
                       'GROUP BY d."IDEjercicio", d."IDCContable", c."IDCentroCoste", c."IDCentroGestion"%s',
                       'vFrmBalancePreImpresionPorMes' || v.nombre || v.analitica || v.moneda, v.niveles, cols,
                       'Importe' || v.moneda, 'ImpApunte' || v.moneda, v.niveles);
    END LOOP;
END
$$;

-- A custom balance's kind (enumbpTipoBalance) and titles, which the dialog and the evaluator read,
-- and its lines' text and the amount of each column, which the evaluator writes (Saldo0 the first
-- column, Saldo1Acu an accumulated one past the 13th).
ALTER TABLE "tbTipoBalance" ADD COLUMN IF NOT EXISTS "TipoBalance" integer DEFAULT 0;
ALTER TABLE "tbTipoBalance" ADD COLUMN IF NOT EXISTS "TituloInforme" varchar(100);
ALTER TABLE "tbTipoBalance" ADD COLUMN IF NOT EXISTS "TituloColDcha" varchar(100);
ALTER TABLE "tbTipoBalance" ADD COLUMN IF NOT EXISTS "TituloColIzq" varchar(100);
ALTER TABLE "tbPlantillaBalanceInforme" ADD COLUMN IF NOT EXISTS "Texto" varchar(255);
ALTER TABLE "tbPlantillaBalanceInforme" ADD COLUMN IF NOT EXISTS "Saldo0" double precision;
ALTER TABLE "tbPlantillaBalanceInforme" ADD COLUMN IF NOT EXISTS "Saldo1" double precision;
ALTER TABLE "tbPlantillaBalanceInforme" ADD COLUMN IF NOT EXISTS "Saldo2" double precision;
ALTER TABLE "tbPlantillaBalanceInforme" ADD COLUMN IF NOT EXISTS "Saldo3" double precision;
ALTER TABLE "tbPlantillaBalanceInforme" ADD COLUMN IF NOT EXISTS "Saldo4" double precision;
ALTER TABLE "tbPlantillaBalanceInforme" ADD COLUMN IF NOT EXISTS "Saldo5" double precision;
ALTER TABLE "tbPlantillaBalanceInforme" ADD COLUMN IF NOT EXISTS "Saldo6" double precision;
ALTER TABLE "tbPlantillaBalanceInforme" ADD COLUMN IF NOT EXISTS "Saldo7" double precision;
ALTER TABLE "tbPlantillaBalanceInforme" ADD COLUMN IF NOT EXISTS "Saldo8" double precision;
ALTER TABLE "tbPlantillaBalanceInforme" ADD COLUMN IF NOT EXISTS "Saldo9" double precision;
ALTER TABLE "tbPlantillaBalanceInforme" ADD COLUMN IF NOT EXISTS "Saldo10" double precision;
ALTER TABLE "tbPlantillaBalanceInforme" ADD COLUMN IF NOT EXISTS "Saldo11" double precision;
ALTER TABLE "tbPlantillaBalanceInforme" ADD COLUMN IF NOT EXISTS "Saldo12" double precision;
ALTER TABLE "tbPlantillaBalanceInforme" ADD COLUMN IF NOT EXISTS "Saldo13" double precision;
ALTER TABLE "tbPlantillaBalanceInforme" ADD COLUMN IF NOT EXISTS "Saldo1Acu" double precision;
