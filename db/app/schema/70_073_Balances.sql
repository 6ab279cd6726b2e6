-- 073 Financiero: the balances that the accumulated custom balance (023 CIDIARIO "Balance
-- Personalizado", FrmBalancePreImpresion) reads through DiarioContable.CuentaSaldoGeneralPorMeses.
-- Its column of the year's period p (IDMesCierre p, from 1) reads [p-1] and its last one Saldo
-- (EvaluadorBalance.GetCampoSaldo), so [k] is each account's balance from the opening to the end
-- of period k+1, with its debit (kD) and credit (kH), and Saldo the whole year's; by the entry's
-- period (tbDiarioContable.Mes) or its closing period (MesCierre, the "Cierre" views), in
-- currency A or B, the names GetViewNameCuentaSaldoGeneralPorMeses composes.

CREATE OR REPLACE VIEW "vFrmBalancePreImpresionPorMesA" AS
SELECT d."IDEjercicio", d."IDCContable" AS "Cuenta",
       SUM(CASE WHEN d."Mes" <= 1 THEN d."ImpApunteA" ELSE 0 END) AS "0",
       SUM(CASE WHEN d."Mes" <= 1 THEN d."ImpDebeA" ELSE 0 END) AS "0D",
       SUM(CASE WHEN d."Mes" <= 1 THEN d."ImpHaberA" ELSE 0 END) AS "0H",
       SUM(CASE WHEN d."Mes" <= 2 THEN d."ImpApunteA" ELSE 0 END) AS "1",
       SUM(CASE WHEN d."Mes" <= 2 THEN d."ImpDebeA" ELSE 0 END) AS "1D",
       SUM(CASE WHEN d."Mes" <= 2 THEN d."ImpHaberA" ELSE 0 END) AS "1H",
       SUM(CASE WHEN d."Mes" <= 3 THEN d."ImpApunteA" ELSE 0 END) AS "2",
       SUM(CASE WHEN d."Mes" <= 3 THEN d."ImpDebeA" ELSE 0 END) AS "2D",
       SUM(CASE WHEN d."Mes" <= 3 THEN d."ImpHaberA" ELSE 0 END) AS "2H",
       SUM(CASE WHEN d."Mes" <= 4 THEN d."ImpApunteA" ELSE 0 END) AS "3",
       SUM(CASE WHEN d."Mes" <= 4 THEN d."ImpDebeA" ELSE 0 END) AS "3D",
       SUM(CASE WHEN d."Mes" <= 4 THEN d."ImpHaberA" ELSE 0 END) AS "3H",
       SUM(CASE WHEN d."Mes" <= 5 THEN d."ImpApunteA" ELSE 0 END) AS "4",
       SUM(CASE WHEN d."Mes" <= 5 THEN d."ImpDebeA" ELSE 0 END) AS "4D",
       SUM(CASE WHEN d."Mes" <= 5 THEN d."ImpHaberA" ELSE 0 END) AS "4H",
       SUM(CASE WHEN d."Mes" <= 6 THEN d."ImpApunteA" ELSE 0 END) AS "5",
       SUM(CASE WHEN d."Mes" <= 6 THEN d."ImpDebeA" ELSE 0 END) AS "5D",
       SUM(CASE WHEN d."Mes" <= 6 THEN d."ImpHaberA" ELSE 0 END) AS "5H",
       SUM(CASE WHEN d."Mes" <= 7 THEN d."ImpApunteA" ELSE 0 END) AS "6",
       SUM(CASE WHEN d."Mes" <= 7 THEN d."ImpDebeA" ELSE 0 END) AS "6D",
       SUM(CASE WHEN d."Mes" <= 7 THEN d."ImpHaberA" ELSE 0 END) AS "6H",
       SUM(CASE WHEN d."Mes" <= 8 THEN d."ImpApunteA" ELSE 0 END) AS "7",
       SUM(CASE WHEN d."Mes" <= 8 THEN d."ImpDebeA" ELSE 0 END) AS "7D",
       SUM(CASE WHEN d."Mes" <= 8 THEN d."ImpHaberA" ELSE 0 END) AS "7H",
       SUM(CASE WHEN d."Mes" <= 9 THEN d."ImpApunteA" ELSE 0 END) AS "8",
       SUM(CASE WHEN d."Mes" <= 9 THEN d."ImpDebeA" ELSE 0 END) AS "8D",
       SUM(CASE WHEN d."Mes" <= 9 THEN d."ImpHaberA" ELSE 0 END) AS "8H",
       SUM(CASE WHEN d."Mes" <= 10 THEN d."ImpApunteA" ELSE 0 END) AS "9",
       SUM(CASE WHEN d."Mes" <= 10 THEN d."ImpDebeA" ELSE 0 END) AS "9D",
       SUM(CASE WHEN d."Mes" <= 10 THEN d."ImpHaberA" ELSE 0 END) AS "9H",
       SUM(CASE WHEN d."Mes" <= 11 THEN d."ImpApunteA" ELSE 0 END) AS "10",
       SUM(CASE WHEN d."Mes" <= 11 THEN d."ImpDebeA" ELSE 0 END) AS "10D",
       SUM(CASE WHEN d."Mes" <= 11 THEN d."ImpHaberA" ELSE 0 END) AS "10H",
       SUM(CASE WHEN d."Mes" <= 12 THEN d."ImpApunteA" ELSE 0 END) AS "11",
       SUM(CASE WHEN d."Mes" <= 12 THEN d."ImpDebeA" ELSE 0 END) AS "11D",
       SUM(CASE WHEN d."Mes" <= 12 THEN d."ImpHaberA" ELSE 0 END) AS "11H",
       SUM(CASE WHEN d."Mes" <= 13 THEN d."ImpApunteA" ELSE 0 END) AS "12",
       SUM(CASE WHEN d."Mes" <= 13 THEN d."ImpDebeA" ELSE 0 END) AS "12D",
       SUM(CASE WHEN d."Mes" <= 13 THEN d."ImpHaberA" ELSE 0 END) AS "12H",
       SUM(d."ImpApunteA") AS "Saldo", SUM(d."ImpDebeA") AS "SaldoD", SUM(d."ImpHaberA") AS "SaldoH"
  FROM "tbDiarioContable" d
 GROUP BY d."IDEjercicio", d."IDCContable";

CREATE OR REPLACE VIEW "vFrmBalancePreImpresionPorMesB" AS
SELECT d."IDEjercicio", d."IDCContable" AS "Cuenta",
       SUM(CASE WHEN d."Mes" <= 1 THEN d."ImpApunteB" ELSE 0 END) AS "0",
       SUM(CASE WHEN d."Mes" <= 1 THEN d."ImpDebeB" ELSE 0 END) AS "0D",
       SUM(CASE WHEN d."Mes" <= 1 THEN d."ImpHaberB" ELSE 0 END) AS "0H",
       SUM(CASE WHEN d."Mes" <= 2 THEN d."ImpApunteB" ELSE 0 END) AS "1",
       SUM(CASE WHEN d."Mes" <= 2 THEN d."ImpDebeB" ELSE 0 END) AS "1D",
       SUM(CASE WHEN d."Mes" <= 2 THEN d."ImpHaberB" ELSE 0 END) AS "1H",
       SUM(CASE WHEN d."Mes" <= 3 THEN d."ImpApunteB" ELSE 0 END) AS "2",
       SUM(CASE WHEN d."Mes" <= 3 THEN d."ImpDebeB" ELSE 0 END) AS "2D",
       SUM(CASE WHEN d."Mes" <= 3 THEN d."ImpHaberB" ELSE 0 END) AS "2H",
       SUM(CASE WHEN d."Mes" <= 4 THEN d."ImpApunteB" ELSE 0 END) AS "3",
       SUM(CASE WHEN d."Mes" <= 4 THEN d."ImpDebeB" ELSE 0 END) AS "3D",
       SUM(CASE WHEN d."Mes" <= 4 THEN d."ImpHaberB" ELSE 0 END) AS "3H",
       SUM(CASE WHEN d."Mes" <= 5 THEN d."ImpApunteB" ELSE 0 END) AS "4",
       SUM(CASE WHEN d."Mes" <= 5 THEN d."ImpDebeB" ELSE 0 END) AS "4D",
       SUM(CASE WHEN d."Mes" <= 5 THEN d."ImpHaberB" ELSE 0 END) AS "4H",
       SUM(CASE WHEN d."Mes" <= 6 THEN d."ImpApunteB" ELSE 0 END) AS "5",
       SUM(CASE WHEN d."Mes" <= 6 THEN d."ImpDebeB" ELSE 0 END) AS "5D",
       SUM(CASE WHEN d."Mes" <= 6 THEN d."ImpHaberB" ELSE 0 END) AS "5H",
       SUM(CASE WHEN d."Mes" <= 7 THEN d."ImpApunteB" ELSE 0 END) AS "6",
       SUM(CASE WHEN d."Mes" <= 7 THEN d."ImpDebeB" ELSE 0 END) AS "6D",
       SUM(CASE WHEN d."Mes" <= 7 THEN d."ImpHaberB" ELSE 0 END) AS "6H",
       SUM(CASE WHEN d."Mes" <= 8 THEN d."ImpApunteB" ELSE 0 END) AS "7",
       SUM(CASE WHEN d."Mes" <= 8 THEN d."ImpDebeB" ELSE 0 END) AS "7D",
       SUM(CASE WHEN d."Mes" <= 8 THEN d."ImpHaberB" ELSE 0 END) AS "7H",
       SUM(CASE WHEN d."Mes" <= 9 THEN d."ImpApunteB" ELSE 0 END) AS "8",
       SUM(CASE WHEN d."Mes" <= 9 THEN d."ImpDebeB" ELSE 0 END) AS "8D",
       SUM(CASE WHEN d."Mes" <= 9 THEN d."ImpHaberB" ELSE 0 END) AS "8H",
       SUM(CASE WHEN d."Mes" <= 10 THEN d."ImpApunteB" ELSE 0 END) AS "9",
       SUM(CASE WHEN d."Mes" <= 10 THEN d."ImpDebeB" ELSE 0 END) AS "9D",
       SUM(CASE WHEN d."Mes" <= 10 THEN d."ImpHaberB" ELSE 0 END) AS "9H",
       SUM(CASE WHEN d."Mes" <= 11 THEN d."ImpApunteB" ELSE 0 END) AS "10",
       SUM(CASE WHEN d."Mes" <= 11 THEN d."ImpDebeB" ELSE 0 END) AS "10D",
       SUM(CASE WHEN d."Mes" <= 11 THEN d."ImpHaberB" ELSE 0 END) AS "10H",
       SUM(CASE WHEN d."Mes" <= 12 THEN d."ImpApunteB" ELSE 0 END) AS "11",
       SUM(CASE WHEN d."Mes" <= 12 THEN d."ImpDebeB" ELSE 0 END) AS "11D",
       SUM(CASE WHEN d."Mes" <= 12 THEN d."ImpHaberB" ELSE 0 END) AS "11H",
       SUM(CASE WHEN d."Mes" <= 13 THEN d."ImpApunteB" ELSE 0 END) AS "12",
       SUM(CASE WHEN d."Mes" <= 13 THEN d."ImpDebeB" ELSE 0 END) AS "12D",
       SUM(CASE WHEN d."Mes" <= 13 THEN d."ImpHaberB" ELSE 0 END) AS "12H",
       SUM(d."ImpApunteB") AS "Saldo", SUM(d."ImpDebeB") AS "SaldoD", SUM(d."ImpHaberB") AS "SaldoH"
  FROM "tbDiarioContable" d
 GROUP BY d."IDEjercicio", d."IDCContable";

CREATE OR REPLACE VIEW "vFrmBalancePreImpresionPorMesCierreA" AS
SELECT d."IDEjercicio", d."IDCContable" AS "Cuenta",
       SUM(CASE WHEN d."MesCierre" <= 1 THEN d."ImpApunteA" ELSE 0 END) AS "0",
       SUM(CASE WHEN d."MesCierre" <= 1 THEN d."ImpDebeA" ELSE 0 END) AS "0D",
       SUM(CASE WHEN d."MesCierre" <= 1 THEN d."ImpHaberA" ELSE 0 END) AS "0H",
       SUM(CASE WHEN d."MesCierre" <= 2 THEN d."ImpApunteA" ELSE 0 END) AS "1",
       SUM(CASE WHEN d."MesCierre" <= 2 THEN d."ImpDebeA" ELSE 0 END) AS "1D",
       SUM(CASE WHEN d."MesCierre" <= 2 THEN d."ImpHaberA" ELSE 0 END) AS "1H",
       SUM(CASE WHEN d."MesCierre" <= 3 THEN d."ImpApunteA" ELSE 0 END) AS "2",
       SUM(CASE WHEN d."MesCierre" <= 3 THEN d."ImpDebeA" ELSE 0 END) AS "2D",
       SUM(CASE WHEN d."MesCierre" <= 3 THEN d."ImpHaberA" ELSE 0 END) AS "2H",
       SUM(CASE WHEN d."MesCierre" <= 4 THEN d."ImpApunteA" ELSE 0 END) AS "3",
       SUM(CASE WHEN d."MesCierre" <= 4 THEN d."ImpDebeA" ELSE 0 END) AS "3D",
       SUM(CASE WHEN d."MesCierre" <= 4 THEN d."ImpHaberA" ELSE 0 END) AS "3H",
       SUM(CASE WHEN d."MesCierre" <= 5 THEN d."ImpApunteA" ELSE 0 END) AS "4",
       SUM(CASE WHEN d."MesCierre" <= 5 THEN d."ImpDebeA" ELSE 0 END) AS "4D",
       SUM(CASE WHEN d."MesCierre" <= 5 THEN d."ImpHaberA" ELSE 0 END) AS "4H",
       SUM(CASE WHEN d."MesCierre" <= 6 THEN d."ImpApunteA" ELSE 0 END) AS "5",
       SUM(CASE WHEN d."MesCierre" <= 6 THEN d."ImpDebeA" ELSE 0 END) AS "5D",
       SUM(CASE WHEN d."MesCierre" <= 6 THEN d."ImpHaberA" ELSE 0 END) AS "5H",
       SUM(CASE WHEN d."MesCierre" <= 7 THEN d."ImpApunteA" ELSE 0 END) AS "6",
       SUM(CASE WHEN d."MesCierre" <= 7 THEN d."ImpDebeA" ELSE 0 END) AS "6D",
       SUM(CASE WHEN d."MesCierre" <= 7 THEN d."ImpHaberA" ELSE 0 END) AS "6H",
       SUM(CASE WHEN d."MesCierre" <= 8 THEN d."ImpApunteA" ELSE 0 END) AS "7",
       SUM(CASE WHEN d."MesCierre" <= 8 THEN d."ImpDebeA" ELSE 0 END) AS "7D",
       SUM(CASE WHEN d."MesCierre" <= 8 THEN d."ImpHaberA" ELSE 0 END) AS "7H",
       SUM(CASE WHEN d."MesCierre" <= 9 THEN d."ImpApunteA" ELSE 0 END) AS "8",
       SUM(CASE WHEN d."MesCierre" <= 9 THEN d."ImpDebeA" ELSE 0 END) AS "8D",
       SUM(CASE WHEN d."MesCierre" <= 9 THEN d."ImpHaberA" ELSE 0 END) AS "8H",
       SUM(CASE WHEN d."MesCierre" <= 10 THEN d."ImpApunteA" ELSE 0 END) AS "9",
       SUM(CASE WHEN d."MesCierre" <= 10 THEN d."ImpDebeA" ELSE 0 END) AS "9D",
       SUM(CASE WHEN d."MesCierre" <= 10 THEN d."ImpHaberA" ELSE 0 END) AS "9H",
       SUM(CASE WHEN d."MesCierre" <= 11 THEN d."ImpApunteA" ELSE 0 END) AS "10",
       SUM(CASE WHEN d."MesCierre" <= 11 THEN d."ImpDebeA" ELSE 0 END) AS "10D",
       SUM(CASE WHEN d."MesCierre" <= 11 THEN d."ImpHaberA" ELSE 0 END) AS "10H",
       SUM(CASE WHEN d."MesCierre" <= 12 THEN d."ImpApunteA" ELSE 0 END) AS "11",
       SUM(CASE WHEN d."MesCierre" <= 12 THEN d."ImpDebeA" ELSE 0 END) AS "11D",
       SUM(CASE WHEN d."MesCierre" <= 12 THEN d."ImpHaberA" ELSE 0 END) AS "11H",
       SUM(CASE WHEN d."MesCierre" <= 13 THEN d."ImpApunteA" ELSE 0 END) AS "12",
       SUM(CASE WHEN d."MesCierre" <= 13 THEN d."ImpDebeA" ELSE 0 END) AS "12D",
       SUM(CASE WHEN d."MesCierre" <= 13 THEN d."ImpHaberA" ELSE 0 END) AS "12H",
       SUM(d."ImpApunteA") AS "Saldo", SUM(d."ImpDebeA") AS "SaldoD", SUM(d."ImpHaberA") AS "SaldoH"
  FROM "tbDiarioContable" d
 GROUP BY d."IDEjercicio", d."IDCContable";

CREATE OR REPLACE VIEW "vFrmBalancePreImpresionPorMesCierreB" AS
SELECT d."IDEjercicio", d."IDCContable" AS "Cuenta",
       SUM(CASE WHEN d."MesCierre" <= 1 THEN d."ImpApunteB" ELSE 0 END) AS "0",
       SUM(CASE WHEN d."MesCierre" <= 1 THEN d."ImpDebeB" ELSE 0 END) AS "0D",
       SUM(CASE WHEN d."MesCierre" <= 1 THEN d."ImpHaberB" ELSE 0 END) AS "0H",
       SUM(CASE WHEN d."MesCierre" <= 2 THEN d."ImpApunteB" ELSE 0 END) AS "1",
       SUM(CASE WHEN d."MesCierre" <= 2 THEN d."ImpDebeB" ELSE 0 END) AS "1D",
       SUM(CASE WHEN d."MesCierre" <= 2 THEN d."ImpHaberB" ELSE 0 END) AS "1H",
       SUM(CASE WHEN d."MesCierre" <= 3 THEN d."ImpApunteB" ELSE 0 END) AS "2",
       SUM(CASE WHEN d."MesCierre" <= 3 THEN d."ImpDebeB" ELSE 0 END) AS "2D",
       SUM(CASE WHEN d."MesCierre" <= 3 THEN d."ImpHaberB" ELSE 0 END) AS "2H",
       SUM(CASE WHEN d."MesCierre" <= 4 THEN d."ImpApunteB" ELSE 0 END) AS "3",
       SUM(CASE WHEN d."MesCierre" <= 4 THEN d."ImpDebeB" ELSE 0 END) AS "3D",
       SUM(CASE WHEN d."MesCierre" <= 4 THEN d."ImpHaberB" ELSE 0 END) AS "3H",
       SUM(CASE WHEN d."MesCierre" <= 5 THEN d."ImpApunteB" ELSE 0 END) AS "4",
       SUM(CASE WHEN d."MesCierre" <= 5 THEN d."ImpDebeB" ELSE 0 END) AS "4D",
       SUM(CASE WHEN d."MesCierre" <= 5 THEN d."ImpHaberB" ELSE 0 END) AS "4H",
       SUM(CASE WHEN d."MesCierre" <= 6 THEN d."ImpApunteB" ELSE 0 END) AS "5",
       SUM(CASE WHEN d."MesCierre" <= 6 THEN d."ImpDebeB" ELSE 0 END) AS "5D",
       SUM(CASE WHEN d."MesCierre" <= 6 THEN d."ImpHaberB" ELSE 0 END) AS "5H",
       SUM(CASE WHEN d."MesCierre" <= 7 THEN d."ImpApunteB" ELSE 0 END) AS "6",
       SUM(CASE WHEN d."MesCierre" <= 7 THEN d."ImpDebeB" ELSE 0 END) AS "6D",
       SUM(CASE WHEN d."MesCierre" <= 7 THEN d."ImpHaberB" ELSE 0 END) AS "6H",
       SUM(CASE WHEN d."MesCierre" <= 8 THEN d."ImpApunteB" ELSE 0 END) AS "7",
       SUM(CASE WHEN d."MesCierre" <= 8 THEN d."ImpDebeB" ELSE 0 END) AS "7D",
       SUM(CASE WHEN d."MesCierre" <= 8 THEN d."ImpHaberB" ELSE 0 END) AS "7H",
       SUM(CASE WHEN d."MesCierre" <= 9 THEN d."ImpApunteB" ELSE 0 END) AS "8",
       SUM(CASE WHEN d."MesCierre" <= 9 THEN d."ImpDebeB" ELSE 0 END) AS "8D",
       SUM(CASE WHEN d."MesCierre" <= 9 THEN d."ImpHaberB" ELSE 0 END) AS "8H",
       SUM(CASE WHEN d."MesCierre" <= 10 THEN d."ImpApunteB" ELSE 0 END) AS "9",
       SUM(CASE WHEN d."MesCierre" <= 10 THEN d."ImpDebeB" ELSE 0 END) AS "9D",
       SUM(CASE WHEN d."MesCierre" <= 10 THEN d."ImpHaberB" ELSE 0 END) AS "9H",
       SUM(CASE WHEN d."MesCierre" <= 11 THEN d."ImpApunteB" ELSE 0 END) AS "10",
       SUM(CASE WHEN d."MesCierre" <= 11 THEN d."ImpDebeB" ELSE 0 END) AS "10D",
       SUM(CASE WHEN d."MesCierre" <= 11 THEN d."ImpHaberB" ELSE 0 END) AS "10H",
       SUM(CASE WHEN d."MesCierre" <= 12 THEN d."ImpApunteB" ELSE 0 END) AS "11",
       SUM(CASE WHEN d."MesCierre" <= 12 THEN d."ImpDebeB" ELSE 0 END) AS "11D",
       SUM(CASE WHEN d."MesCierre" <= 12 THEN d."ImpHaberB" ELSE 0 END) AS "11H",
       SUM(CASE WHEN d."MesCierre" <= 13 THEN d."ImpApunteB" ELSE 0 END) AS "12",
       SUM(CASE WHEN d."MesCierre" <= 13 THEN d."ImpDebeB" ELSE 0 END) AS "12D",
       SUM(CASE WHEN d."MesCierre" <= 13 THEN d."ImpHaberB" ELSE 0 END) AS "12H",
       SUM(d."ImpApunteB") AS "Saldo", SUM(d."ImpDebeB") AS "SaldoD", SUM(d."ImpHaberB") AS "SaldoH"
  FROM "tbDiarioContable" d
 GROUP BY d."IDEjercicio", d."IDCContable";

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
