-- 032 FacturaVenta: the views of the sales invoice screen (MntoFacturaVenta), after the files that add
-- the invoice tables' columns. Its lines (tbFacturaVentaLinea) with their article's description, the
-- special mark of the article's type (Especial, 0/1: special lines are summed apart and keep their own
-- discount), the VAT rate, the sales order and offer numbers and the grid's button columns (analytics,
-- agents, copy, taxes); the due dates of the invoice (tbCobro); the taxes of its lines; the analytics
-- of a line. The cheque and card a due date is collected with (tbCheque, tbTarjeta in 50_032).
ALTER TABLE "tbCobro" ADD COLUMN IF NOT EXISTS "IDCheque" integer;
ALTER TABLE "tbCobro" ADD COLUMN IF NOT EXISTS "IDTarjeta" integer;

CREATE OR REPLACE VIEW "vFrmMntoFacturaVentaLinea" AS
    SELECT l.*,
           CASE WHEN COALESCE(t."Especial", false) THEN 1 ELSE 0 END AS "Especial",
           iva."Factor" AS "FactorIva",
           CAST(NULL AS varchar(25)) AS "NumOferta",
           CAST(NULL AS varchar(25)) AS "NObra",
           CAST(NULL AS varchar(25)) AS "CodTrabajo",
           CAST(NULL AS varchar(1)) AS "BotonAnalitica",
           CAST(NULL AS varchar(1)) AS "BotonRepresentante",
           CAST(NULL AS varchar(1)) AS "CopiaLineaAlbaran",
           CAST(NULL AS varchar(1)) AS "Impuestos"
      FROM "tbFacturaVentaLinea" l
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo"
      LEFT JOIN "tbMaestroTipoArticulo" t ON t."IDTipo" = a."IDTipo"
      LEFT JOIN "tbMaestroTipoIva" iva ON iva."IDTipoIva" = l."IDTipoIva";

CREATE OR REPLACE VIEW "vFrmMntoFacturaVentaVencimientos" AS
    SELECT c."IDCobro", c."IDFactura", c."NFactura", c."IDCliente", c."IDFormaPago", c."IDBancoPropio",
           c."IDMoneda", c."CambioA", c."CambioB", c."FechaVencimiento", c."ImpVencimiento", c."ImpVencimientoA",
           c."ImpVencimientoB", c."Situacion", c."Contabilizado", c."IDCheque", c."IDTarjeta"
      FROM "tbCobro" c
     WHERE c."IDFactura" IS NOT NULL;

CREATE OR REPLACE VIEW "vFrmMntoFacturaVentaImpuestos" AS
    SELECT i."IDLineaImpuesto", i."IDFactura", i."IDLineaFactura", i."IDImpuesto", i."Importe", i."ImporteA", i."ImporteB"
      FROM "tbFacturaVentaImpuesto" i;

CREATE OR REPLACE VIEW "VfrmMntoFacturaVentaAnalitica" AS
    SELECT a."IDLineaFactura", a."IDCentroCoste", a."Porcentaje", a."Importe", a."ImporteA", a."ImporteB"
      FROM "tbFacturaVentaAnalitica" a;
