-- 073 Financiero: the posting of collections and payments (PrcContabilizacionCobro,
-- PrcContabilizacionPago; ApunteTesoreria.Preparar) as the bank reconciliation (023
-- MntoConciliacionBancaria) starts it, and their unposting (ContabilizacionCobro,
-- ContabilizacionPago.Descontabilizar).

-- What the unposting of a collection reads and writes back on it: the bill received, the advance
-- remittance and its state, and whether it was settled.
ALTER TABLE "tbCobro" ADD COLUMN IF NOT EXISTS "RecibidoEfecto" integer DEFAULT 0,
    ADD COLUMN IF NOT EXISTS "IDRemesaAnticipo" integer,
    ADD COLUMN IF NOT EXISTS "EstadoAnticipo" integer,
    ADD COLUMN IF NOT EXISTS "Liquidado" boolean DEFAULT false;

-- The collections to post, by IDDocumento (the IDs given) or by run (IDProcess: those marked for it,
-- as the rental deposits' posting marks them): each due's amount in currency A (ImporteA; Importe as
-- the deposits' posting reads it) on its account (Cuenta), the VAT under the cash criterion still to
-- pass (ImpIvaARepercutirA) and whether its bill was received (RecibidoEfecto).
CREATE OR REPLACE VIEW "SimulacionContableCobro" AS
SELECT k."IdProcess" AS "IDProcess", c."IDCobro", c."IDCobro" AS "IDDocumento", c."NFactura" AS "NDocumento", c."NFactura",
       c."IDCliente", c."IDBancoPropio", coalesce(c."Contabilizado", 0) AS "Contabilizado", c."CContable" AS "Cuenta",
       CAST(NULL AS varchar(25)) AS "CuentaEfectos", coalesce(c."RecibidoEfecto", 0) AS "RecibidoEfecto",
       c."ImpVencimientoA" AS "ImporteA", c."ImpVencimientoB" AS "ImporteB", c."CambioB",
       coalesce(c."ARepercutirA", 0) AS "ImpIvaARepercutirA", CAST(NULL AS varchar(25)) AS "CuentaIvaPendiente",
       c."FechaVencimiento", c."FechaVencimiento" AS "Fecha", c."ImpVencimientoA" AS "Importe", c."ImpVencimientoA",
       c."ImpVencimientoB", coalesce(c."ARepercutirA", 0) AS "ARepercutirA", false AS "ContabilidadEnVto", c."Situacion"
  FROM "tbCobro" c
  LEFT JOIN "xNumericCheck" k ON k."IdEnlace" = c."IDCobro";

-- The payments to post, as the collections.
CREATE OR REPLACE VIEW "SimulacionContablePago" AS
SELECT CAST(NULL AS uuid) AS "IDProcess", p."IDPago", p."IDPago" AS "IDDocumento", p."NFactura" AS "NDocumento", p."NFactura",
       p."IDProveedor", p."IDBancoPropio", coalesce(p."Contabilizado", 0) AS "Contabilizado", p."CContable" AS "Cuenta",
       p."ImpVencimientoA" AS "ImporteA", p."ImpVencimientoB" AS "ImporteB", p."CambioB", p."FechaVencimiento"
  FROM "tbPago" p;

-- The journal lines of posted collections (their posting, type 2, or a compensation's), one row
-- per line, with what the unposting checks of the collection (its remittances, its state).
CREATE OR REPLACE VIEW "NegDescontabilizarCobro" AS
SELECT CAST(NULL AS uuid) AS "IDProcess", c."IDCobro", c."Contabilizado", c."IDRemesa", c."IDRemesaAnticipo", c."EstadoAnticipo",
       d."IDEjercicio", d."NAsiento", d."IDTipoApunte", d."IDApunte"
  FROM "tbCobro" c
  JOIN "tbDiarioContable" d ON d."IDDocumento" = c."IDCobro" AND d."IDTipoApunte" IN (2, 29);

-- What the unposting of a payment reads on it: whether a cheque's or a remittance's entry was made.
ALTER TABLE "tbPago" ADD COLUMN IF NOT EXISTS "GeneradoAsientoTalon" integer DEFAULT 0,
    ADD COLUMN IF NOT EXISTS "GeneradoAsientoRemesa" integer DEFAULT 0;

-- The journal lines of posted payments (their posting, type 3), one row per line.
CREATE OR REPLACE VIEW "NegDescontabilizarPago" AS
SELECT CAST(NULL AS uuid) AS "IDProcess", p."IDPago", p."Contabilizado", d."IDEjercicio", d."NAsiento", d."IDTipoApunte",
       d."IDApunte", d."DH"
  FROM "tbPago" p
  JOIN "tbDiarioContable" d ON d."IDDocumento" = p."IDPago" AND d."IDTipoApunte" = 3;

-- The bank reconciliation's collections and payments (023 frmCobros, frmPagos) with the columns
-- added since (the exercise they were posted in, which its unposting reads, and the ones above).
CREATE OR REPLACE VIEW "frmCobros" AS SELECT c.* FROM "tbCobro" c;
CREATE OR REPLACE VIEW "frmPagos" AS SELECT p.* FROM "tbPago" p;

-- The currency regularisation (PrcContabilizacionRegDivisas, CIREGDIV): whether an account's
-- regularisation is reversed at the start of the next period (fCContableDobleAsiento).
ALTER TABLE "tbPlanContable" ADD COLUMN IF NOT EXISTS "DobleAsiento" boolean DEFAULT false;
