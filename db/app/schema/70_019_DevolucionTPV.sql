-- 019 ControlCaja: the till's returns (TPV "Devoluciones", frmDevolucionTPV). A payment on the
-- customer's terms says so (frmCobrar, SegunCliente).
ALTER TABLE "tbAlbaranVentaFormaPago" ADD COLUMN IF NOT EXISTS "SegunCliente" boolean DEFAULT false;

-- The lines of the till's tickets that may be returned, by the ticket's number and customer: each
-- with its ticket's number, till and customer (the dialog offers those of the sale's customer, not
-- gifts nor returns themselves).
CREATE OR REPLACE VIEW "vFrmMntoTPVAlbaranVentaDevolucion" AS
    SELECT l.*, c."NAlbaran", c."FechaAlbaran", c."IDTPV", c."IDCliente"
      FROM "tbAlbaranVentaLinea" l
      JOIN "tbAlbaranVentaCabecera" c ON c."IDAlbaran" = l."IDAlbaran";

-- The payments of a ticket returned, which the refund may take (frmCobrar): in cash (Efectivo) or by
-- card (Tarjeta) as the ticket's centre has its till's methods, or on the customer's terms.
CREATE OR REPLACE VIEW "vFrmTPVAlbaranFormaPago" AS
    SELECT fp."IDAlbVentaFormaPago", fp."IDAlbaran", fp."IDFormaPago", f."DescFormaPago", fp."Importe", fp."Entregado", fp."IDVale",
           COALESCE(cg."PredContado", false) AS "Efectivo", COALESCE(cg."PredTarjeta", false) AS "Tarjeta",
           COALESCE(cg."PredVale", false) AS "Vale", COALESCE(fp."SegunCliente", false) AS "SegunCliente"
      FROM "tbAlbaranVentaFormaPago" fp
      JOIN "tbAlbaranVentaCabecera" c ON c."IDAlbaran" = fp."IDAlbaran"
      LEFT JOIN "tbCentroGestionFormaPago" cg ON cg."IDCentroGestion" = c."IDCentroGestion" AND cg."IDFormaPago" = fp."IDFormaPago"
      LEFT JOIN "tbMaestroFormaPago" f ON f."IDFormaPago" = fp."IDFormaPago";
