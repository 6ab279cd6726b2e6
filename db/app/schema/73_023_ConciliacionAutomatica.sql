-- 023 Diario: the automatic reconciliation of a bank statement (MNTOCONBAN "Conciliación Automática",
-- 073 CSB43Cabecera.ConciliarCobro / ConciliarPago) looks for the pending collection or payment a
-- movement settles among the collections and payments (their amount, due date, remittance and
-- whether they are posted).
CREATE OR REPLACE VIEW "vNegConciliacionCobro" AS SELECT * FROM "tbCobro";
CREATE OR REPLACE VIEW "vNegConciliacionPago" AS SELECT * FROM "tbPago";
