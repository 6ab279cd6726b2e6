-- 103 CompClteProv: the compensation of a customer's collections with the payments of its linked
-- supplier (CICompClteProv) and the split of a collection or payment into dues (frmDesglose).

-- The holder of a due and the due that groups it (a grouping due cannot be split).
ALTER TABLE "tbCobro" ADD COLUMN IF NOT EXISTS "Titulo" varchar(300);
ALTER TABLE "tbPago" ADD COLUMN IF NOT EXISTS "Titulo" varchar(300);
ALTER TABLE "tbCobro" ADD COLUMN IF NOT EXISTS "IDCobroAgrupado" integer;
ALTER TABLE "tbPago" ADD COLUMN IF NOT EXISTS "IDPagoAgrupado" integer;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "IDProveedorAsociado" varchar(25);

-- The customer's collections still pending (Situacion 0), with the currency's abbreviation.
CREATE OR REPLACE VIEW "vCICompensacionCtleProvCobro" AS
    SELECT c."IDCobro", c."IDFactura", c."NFactura", c."IDCliente", COALESCE(c."Titulo", cl."DescCliente") AS "Titulo",
           c."IDBancoPropio", c."IDFormaPago", c."FechaVencimiento", c."IDMoneda", m."Abreviatura" AS "AbrvMoneda",
           c."CambioA", c."CambioB", c."ImpVencimiento", c."ImpVencimientoA", c."ImpVencimientoB",
           COALESCE(c."Contabilizado", 0) AS "Contabilizado", c."CContable", c."Situacion"
      FROM "tbCobro" c
      LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente"
      LEFT JOIN "tbMaestroMoneda" m ON m."IDMoneda" = c."IDMoneda"
     WHERE COALESCE(c."Situacion", 0) = 0;

-- The supplier's payments still pending (Situacion 0), with the currency's abbreviation.
CREATE OR REPLACE VIEW "vCICompensacionCtleProvPago" AS
    SELECT p."IDPago", p."IDFactura", p."NFactura", p."IDProveedor", COALESCE(p."Titulo", pr."DescProveedor") AS "Titulo",
           p."IDBancoPropio", p."IDFormaPago", p."FechaVencimiento", p."IDMoneda", m."Abreviatura" AS "AbrvMoneda",
           p."CambioA", p."CambioB", p."ImpVencimiento", p."ImpVencimientoA", p."ImpVencimientoB",
           COALESCE(p."Contabilizado", 0) AS "Contabilizado", p."CContable", p."Situacion"
      FROM "tbPago" p
      LEFT JOIN "tbMaestroProveedor" pr ON pr."IDProveedor" = p."IDProveedor"
      LEFT JOIN "tbMaestroMoneda" m ON m."IDMoneda" = p."IDMoneda"
     WHERE COALESCE(p."Situacion", 0) = 0;
