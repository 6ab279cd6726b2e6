-- 086 TPV: the cash management of the cash count by sales (TPVARQUEOV "Gestion Caja", frmGestionCaja,
-- General.ImporteAsignadoCajaB): the lines of the centre's counter customer's tickets paid in its
-- cash method and not invoiced, by centre, till and date, with the retail amount (ImportePVP) the
-- percentage reserved is filled with; the lines chosen are left as gifts, not to be invoiced, and
-- their tickets' payments made again in the method's bank (ModificarAlbaranesPorCajaB).
ALTER TABLE "tbAlbaranVentaFormaPago" ADD COLUMN IF NOT EXISTS "IDBancoPropio" varchar(10);

CREATE OR REPLACE VIEW "vGestCajaB" AS
    SELECT l."IDLineaAlbaran", l."IDAlbaran", l."IDArticulo", l."DescArticulo", l."QServida", l."Importe", l."ImportePVP",
           c."NAlbaran", c."FechaAlbaran", c."IDCentroGestion", c."IDTPV", c."IDCliente"
      FROM "tbAlbaranVentaLinea" l
      JOIN "tbAlbaranVentaCabecera" c ON c."IDAlbaran" = l."IDAlbaran"
      JOIN "tbMaestroCentroGestion" g ON g."IDCentroGestion" = c."IDCentroGestion" AND g."IDCliente" = c."IDCliente"
      JOIN "tbCentroGestionFormaPago" cg ON cg."IDCentroGestion" = c."IDCentroGestion" AND cg."IDFormaPago" = c."IDFormaPago"
     WHERE c."Ticket" = true AND cg."PredContado" = true AND COALESCE(c."Estado", 0) = 0 AND COALESCE(l."Regalo", false) = false;
