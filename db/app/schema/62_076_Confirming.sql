-- 076 ModelosBancarios: the standard confirming file (ConfirmingEstandar, own bank's TipoConfirming
-- 0). The own bank's customer code for prompt-payment confirming, and the payments of a process
-- (marked in xNumericCheck, IdEnlace = IDPago) as the file writes them: the remittance, the
-- supplier as beneficiary with its address and country, and the supplier's invoice. No supplier
-- bank account is kept here, so the payments go as cheques (no IDProveedorBanco).
ALTER TABLE "tbMaestroBancoPropio" ADD COLUMN IF NOT EXISTS "IDClienteConfirmingProntoPago" varchar(25);

CREATE OR REPLACE VIEW "frmPagoContFichEstandar" AS
SELECT k."IdProcess" AS "IDProcess", p."IDPago", p."IDRemesa", r."FechaRemesa",
       pr."RazonSocial" AS "DescBeneficiario", pr."CifProveedor" AS "Cif", pr."Direccion" AS "DireccionPago",
       pr."Poblacion" AS "PoblacionPago", pr."CodPostal", pa."CodigoISO", pr."Email",
       CAST(NULL AS integer) AS "IDProveedorBanco", coalesce(pa."SEPA", false) AS "SEPA",
       CAST(NULL AS varchar(34)) AS "CodigoIBAN", CAST(NULL AS varchar(11)) AS "Swift",
       coalesce(f."SuFactura", p."NFactura") AS "SuFactura", p."ImpVencimientoA",
       coalesce(f."FechaFactura", p."FechaFactura") AS "FechaFactura", p."FechaVencimiento",
       p."FechaVencimiento" AS "FechaVencimientoFactura"
  FROM "xNumericCheck" k
  JOIN "tbPago" p ON p."IDPago" = k."IdEnlace"
  LEFT JOIN "tbRemesaPago" r ON r."IDRemesa" = p."IDRemesa"
  LEFT JOIN "tbMaestroProveedor" pr ON pr."IDProveedor" = p."IDProveedor"
  LEFT JOIN "tbMaestroPais" pa ON pa."IDPais" = pr."IDPais"
  LEFT JOIN "tbFacturaCompraCabecera" f ON f."IDFactura" = p."IDFactura";

-- Sabadell's confirming file (ConfirmingSabadell, TipoConfirming 6): the same payments with the
-- currency's and the country's ISO codes and the supplier's kind of identity document.
CREATE OR REPLACE VIEW "frmPagoContGenerarFichSabadell" AS
SELECT k."IdProcess" AS "IDProcess", p."IDPago", r."FechaRemesa", m."CodigoISO" AS "MonedaISO",
       pr."RazonSocial" AS "DescBeneficiario", pr."CifProveedor" AS "CIF", pr."TipoDocIdentidad",
       pr."Direccion" AS "DireccionPago", pr."Poblacion" AS "PoblacionPago", pr."CodPostal", pa."CodigoISO",
       CAST(NULL AS varchar(34)) AS "CodigoIBAN", CAST(NULL AS varchar(11)) AS "Swift",
       p."NFactura", p."ImpVencimiento", p."FechaVencimiento"
  FROM "xNumericCheck" k
  JOIN "tbPago" p ON p."IDPago" = k."IdEnlace"
  LEFT JOIN "tbRemesaPago" r ON r."IDRemesa" = p."IDRemesa"
  LEFT JOIN "tbMaestroMoneda" m ON m."IDMoneda" = p."IDMoneda"
  LEFT JOIN "tbMaestroProveedor" pr ON pr."IDProveedor" = p."IDProveedor"
  LEFT JOIN "tbMaestroPais" pa ON pa."IDPais" = pr."IDPais";
