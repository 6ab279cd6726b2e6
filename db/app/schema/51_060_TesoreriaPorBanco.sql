-- (51_: after 50_073_Financiero.sql, which makes tbCobro and tbPago.)
-- 060 TesoreriaPorBanco: the pending payments, the pending collections not remitted and the
-- remitted ones the treasury-by-bank screen drills down to (frmDetalle), with their bank, due
-- date and amounts, which the dialog lets the user change.
CREATE OR REPLACE VIEW "vCtlCITesoreriaPorBancoDetallePagos" AS
    SELECT p."IDPago", p."IDBancoPropio", b."DescBancoPropio", p."IDProveedor", pr."DescProveedor", p."NFactura",
           p."FechaVencimiento", p."ImpVencimiento", p."ImpVencimientoA", m."Abreviatura", p."IDRemesa"
      FROM "tbPago" p
      LEFT JOIN "tbMaestroBancoPropio" b ON b."IDBancoPropio" = p."IDBancoPropio"
      LEFT JOIN "tbMaestroProveedor" pr ON pr."IDProveedor" = p."IDProveedor"
      LEFT JOIN "tbMaestroMoneda" m ON m."IDMoneda" = p."IDMoneda"
     WHERE p."Situacion" = 0;
CREATE OR REPLACE VIEW "vCtlCITesoreriaPorBancoDetalleCobros" AS
    SELECT c."IDCobro", c."IDBancoPropio", b."DescBancoPropio", c."IDCliente", cl."DescCliente", c."NFactura",
           c."FechaVencimiento", c."ImpVencimiento", c."ImpVencimientoA", m."Abreviatura", c."IDRemesa"
      FROM "tbCobro" c
      LEFT JOIN "tbMaestroBancoPropio" b ON b."IDBancoPropio" = c."IDBancoPropio"
      LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente"
      LEFT JOIN "tbMaestroMoneda" m ON m."IDMoneda" = c."IDMoneda"
     WHERE c."Situacion" = 0 AND c."IDRemesa" IS NULL;
CREATE OR REPLACE VIEW "vCtlCITesoreriaPorBancoDetalleRemesa" AS
    SELECT c."IDCobro", c."IDBancoPropio", b."DescBancoPropio", c."IDCliente", cl."DescCliente", c."NFactura",
           c."FechaVencimiento", c."ImpVencimiento", c."ImpVencimientoA", m."Abreviatura", c."IDRemesa"
      FROM "tbCobro" c
      LEFT JOIN "tbMaestroBancoPropio" b ON b."IDBancoPropio" = c."IDBancoPropio"
      LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente"
      LEFT JOIN "tbMaestroMoneda" m ON m."IDMoneda" = c."IDMoneda"
     WHERE c."Situacion" = 0 AND c."IDRemesa" IS NOT NULL;
