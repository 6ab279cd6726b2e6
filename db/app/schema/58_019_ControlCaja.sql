-- 019 ControlCaja (the till): the views its screens read that no other file declares.
-- The price lists the till offers, each with whether it is current today (MntoTPV.LoadTarifas) and
-- whether its prices include VAT (TarifaPVP: a sale at such a list is a ticket, cboTarifa_ValueChanged).
CREATE VIEW "vfrmMntoTarifaTPV" AS
    SELECT t."IDTarifa", t."DescTarifa", t."IDMoneda", t."FechaDesde", t."FechaHasta", t."TarifaPVP",
           CASE WHEN (t."FechaDesde" IS NULL OR t."FechaDesde" <= now())
                 AND (t."FechaHasta" IS NULL OR t."FechaHasta" >= date_trunc('day', now())) THEN 1 ELSE 0 END AS "Vigente"
      FROM "tbMaestroTarifa" t;
-- The payment methods set up for one till (machine) of a management centre (MntoTPV.LoadDtFormasPagoTPV).
CREATE VIEW "vFrmPCCentroGestFP" AS
    SELECT "IDCentroGestion", "IDMaquina", "IDFormaPago", "IDBancoPropio", "PredContado", "PredTarjeta", "PredVale"
      FROM "tbPCCentroGestionFormaPago";
-- The till's sale (MntoTPV, ControlVentas): the ticket's header with its customer's and seller's names.
CREATE VIEW "vFrmTPVVenta" AS
    SELECT c.*, cl."DescCliente", o."DescOperario" AS "DescVendedorTPV"
      FROM "tbAlbaranVentaCabecera" c
      LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente"
      LEFT JOIN "tbMaestroOperario" o ON o."IDOperario" = c."IDVendedorTPV"
     WHERE c."IDTPV" IS NOT NULL;
-- The ticket's lines (the sale's grid).
CREATE VIEW "vFrmMntoTPVAlbaranVentaLinea" AS
    SELECT l.*
      FROM "tbAlbaranVentaLinea" l;
-- The vouchers and cards (MntoTarjetas): each issue or use of a voucher, without its amount and
-- remarks, which the screen reads from the voucher's history (its printing adds them to the row).
CREATE VIEW "frmMntoTPVVale" AS
    SELECT v."IDVale", v."IDAlbaran", v."FechaCaducidad", v."SaldarTotal", v."Saldado",
           v."FechaCreacionAudi", v."FechaModificacionAudi", v."UsuarioAudi"
      FROM "tbTPVVale" v;
-- The cash count's summaries (CIArqueoCaja, CIArqueoCajaTPV): the till's tickets and invoices.
CREATE VIEW "vFrmTPVAlbRes" AS
    SELECT c.*, c."ImpTotal" AS "Importe"
      FROM "tbAlbaranVentaCabecera" c
     WHERE c."IDTPV" IS NOT NULL AND c."Aparcado" = false;
CREATE VIEW "vFrmTPVFactRes" AS
    SELECT f.*
      FROM "tbFacturaVentaCabecera" f
     WHERE f."IDTPV" IS NOT NULL;
-- The tickets left parked (set aside unpaid) at the till, with their seller's name.
CREATE VIEW "vFrmTPVAlbAparcados" AS
    SELECT c.*, v."DescOperario" AS "DescVendedor"
      FROM "tbAlbaranVentaCabecera" c
      LEFT JOIN "tbMaestroOperario" v ON v."IDOperario" = c."IDVendedor"
     WHERE c."IDTPV" IS NOT NULL AND c."Aparcado" = true;
CREATE VIEW "vFrmTPVAlbAparcadosArqueo" AS
    SELECT c.*
      FROM "tbAlbaranVentaCabecera" c
     WHERE c."IDTPV" IS NOT NULL AND c."Aparcado" = true;
-- The till's tickets not yet invoiced.
CREATE VIEW "vFrmTPVAlbNoFacturados" AS
    SELECT c.*
      FROM "tbAlbaranVentaCabecera" c
     WHERE c."IDTPV" IS NOT NULL AND c."Aparcado" = false AND COALESCE(c."Estado", 0) = 0;
-- The items the till sold, line by line with their ticket's till, session and date.
CREATE VIEW "vFrmTPVArticulosTPVArqueo" AS
    SELECT l.*, c."NAlbaran", c."FechaAlbaran", c."IDTPV", c."IDCierre", c."Arqueo"
      FROM "tbAlbaranVentaLinea" l
      JOIN "tbAlbaranVentaCabecera" c ON c."IDAlbaran" = l."IDAlbaran"
     WHERE c."IDTPV" IS NOT NULL;
-- The cash journal's entries (manual money in and out of the till).
CREATE VIEW "vfrmTPVMovCajaArqueo" AS
    SELECT d.*
      FROM "tbDiarioCaja" d;
CREATE VIEW "vControlCajaMovimientos" AS
    SELECT d.*, o."DescOperario", b."DescBancoPropio"
      FROM "tbDiarioCaja" d
      LEFT JOIN "tbMaestroOperario" o ON o."IDOperario" = d."IDOperario"
      LEFT JOIN "tbMaestroBancoPropio" b ON b."IDBancoPropio" = d."IDBancoPropio";
-- The cash control's sales (CIControlCaja: one view, the grids told apart by payment method):
-- each line of the till's tickets, with its item's type and family and its share of the ticket's
-- totals (by its amount, or even where the amounts are nil), so that the lines add up to them.
ALTER TABLE "tbAlbaranVentaLinea" ADD COLUMN IF NOT EXISTS "PVP" double precision DEFAULT 0;
ALTER TABLE "tbAlbaranVentaLinea" ADD COLUMN IF NOT EXISTS "ImportePVP" double precision DEFAULT 0;
CREATE VIEW "vFrmMntoTPVGestionCajaVentas" AS
    SELECT c."IDAlbaran", c."NAlbaran", c."FechaAlbaran", c."IDFormaPago", fp."DescFormaPago", c."Estado",
           c."IDCentroGestion", c."IDCliente", c."IDBancoPropio", l."IDLineaAlbaran", l."IDArticulo", l."DescArticulo",
           l."QServida", l."PVP", l."Dto1", l."ImportePVP", a."IDTipo", a."IDFamilia",
           c."ImpTotal" * l."Parte" AS "ImpTotal", c."ImpTotalA" * l."Parte" AS "ImpTotalA", c."ImpTotalB" * l."Parte" AS "ImpTotalB"
      FROM "tbAlbaranVentaCabecera" c
      JOIN (SELECT *, CASE WHEN sum("Importe") OVER w <> 0 THEN "Importe" / sum("Importe") OVER w ELSE 1.0 / count(*) OVER w END AS "Parte"
              FROM "tbAlbaranVentaLinea" WINDOW w AS (PARTITION BY "IDAlbaran")) l ON l."IDAlbaran" = c."IDAlbaran"
      LEFT JOIN "tbMaestroFormaPago" fp ON fp."IDFormaPago" = c."IDFormaPago"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo"
     WHERE c."IDTPV" IS NOT NULL AND c."Aparcado" = false;
-- The cash control's purchases: each line of the purchase invoices by payment method, dated as
-- FechaAlbaran, with its share of the invoice's total as the sales' lines.
CREATE VIEW "vfrmMntoTPVGestionCajaCompras" AS
    SELECT f."IDFactura", f."NFactura", f."FechaFactura" AS "FechaAlbaran", f."Estado", f."IDFormaPago", fp."DescFormaPago",
           f."IDCentroGestion", NULL::varchar(10) AS "IDBancoPropio", l."IDLineaFactura", l."IDArticulo", l."DescArticulo",
           l."Cantidad", l."Precio", l."Dto1", l."Importe", a."IDTipo", a."IDFamilia", f."ImpTotal" * l."Parte" AS "ImpTotal"
      FROM "tbFacturaCompraCabecera" f
      JOIN (SELECT *, CASE WHEN sum("Importe") OVER w <> 0 THEN "Importe" / sum("Importe") OVER w ELSE 1.0 / count(*) OVER w END AS "Parte"
              FROM "tbFacturaCompraLinea" WINDOW w AS (PARTITION BY "IDFactura")) l ON l."IDFactura" = f."IDFactura"
      LEFT JOIN "tbMaestroFormaPago" fp ON fp."IDFormaPago" = f."IDFormaPago"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo";
-- The cash boxes (own banks kept as cash) the cash control filters by.
CREATE VIEW "advCaja" AS
    SELECT b."IDBancoPropio", b."DescBancoPropio"
      FROM "tbMaestroBancoPropio" b
     WHERE b."Caja" = true;
-- The price of each item in each price list (CIConsultaTarifa).
CREATE VIEW "vCIConsultaTarifa" AS
    SELECT ta.*, t."DescTarifa", a."DescArticulo", a."IDTipo", a."IDFamilia"
      FROM "tbTarifaArticulo" ta
      JOIN "tbMaestroTarifa" t ON t."IDTarifa" = ta."IDTarifa"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = ta."IDArticulo";
-- The transfers between centres: requests, delivery notes and their lines.
CREATE VIEW "vMntoSolicitudTransferenciaCabecera" AS
    SELECT s.* FROM "tbSolicitudTransferenciaCabecera" s;
CREATE VIEW "vMntoSolicitudTransferenciaLinea" AS
    SELECT l.*, a."DescArticulo", s."IDCentroGestionSolicitante" AS "IDCentroGestionOrigen",
           (SELECT max(t."IdAlbaranTransferencia") FROM "tbAlbaranTransferenciaLinea" t
             WHERE t."IdSolicitudLinea" = l."IdSolicitudLinea") AS "IdAlbaranTransferencia"
      FROM "tbSolicitudTransferenciaLinea" l
      LEFT JOIN "tbSolicitudTransferenciaCabecera" s ON s."IDSolicitud" = l."IDSolicitud"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo";
CREATE VIEW "vAlbaranTransferenciaCabecera" AS
    SELECT t.* FROM "tbAlbaranTransferenciaCabecera" t;
CREATE VIEW "vAlbaranTransferenciaLinea" AS
    SELECT l.*, t."NAlbaranTransferencia", t."IDSolicitud", s."NSolicitud", s."FechaSolicitud",
           a."GestionStockPorLotes", a."NSerieObligatorio"
      FROM "tbAlbaranTransferenciaLinea" l
      JOIN "tbAlbaranTransferenciaCabecera" t ON t."IDAlbaranTransferencia" = l."IdAlbaranTransferencia"
      LEFT JOIN "tbSolicitudTransferenciaCabecera" s ON s."IDSolicitud" = t."IDSolicitud"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo";
-- The cash count's sales by payment: each payment of a till's ticket, dated by its ticket, marked
-- when its method is the centre's cash one (Efectivo) or a card (Tarjeta).
CREATE VIEW "vFrmMntoTPVImportes" AS
    SELECT fp."IDAlbVentaFormaPago", fp."IDAlbaran", c."IDCentroGestion", c."IDTPV", c."IDCierre",
           c."FechaAlbaran" AS "Fecha", fp."IDFormaPago", fp."Importe",
           CASE WHEN COALESCE(cg."PredContado", false) THEN 1 ELSE 0 END AS "Efectivo",
           CASE WHEN COALESCE(f."Tarjeta", false) OR COALESCE(cg."PredTarjeta", false) THEN 1 ELSE 0 END AS "Tarjeta"
      FROM "tbAlbaranVentaFormaPago" fp
      JOIN "tbAlbaranVentaCabecera" c ON c."IDAlbaran" = fp."IDAlbaran"
      LEFT JOIN "tbMaestroFormaPago" f ON f."IDFormaPago" = fp."IDFormaPago"
      LEFT JOIN "tbCentroGestionFormaPago" cg ON cg."IDCentroGestion" = c."IDCentroGestion" AND cg."IDFormaPago" = fp."IDFormaPago"
     WHERE c."IDTPV" IS NOT NULL AND c."Aparcado" = false;
CREATE VIEW "vFrmMntoTPVImporteContado" AS
    SELECT * FROM "vFrmMntoTPVImportes" WHERE "Efectivo" = 1;
CREATE VIEW "vFrmMntoTPVImporteTarjeta" AS
    SELECT * FROM "vFrmMntoTPVImportes" WHERE "Tarjeta" = 1;
CREATE VIEW "vFrmMntoTPVImporteTotal" AS
    SELECT * FROM "vFrmMntoTPVImportes";
-- The expenses the cash count subtracts: purchase invoices of the centre.
CREATE VIEW "vFrmTPVGastosRes" AS
    SELECT f."IDFactura", f."NFactura", f."FechaFactura", f."IDCentroGestion", f."IDProveedor", f."ImpTotal"
      FROM "tbFacturaCompraCabecera" f;
-- Transfers to generate (CIGenerarTransferencia): each requested line with what is left to send,
-- the requesting centre and store as destination, the requested one as origin.
CREATE VIEW "VfrmGenerarTransferencia" AS
    SELECT l."IdSolicitudLinea", l."IDSolicitud", s."NSolicitud", s."FechaSolicitud" AS "FechaPrevistaNecesidad",
           l."IDArticulo", a."DescArticulo", l."CantidadSolicitada", l."CantidadRecibida",
           l."CantidadSolicitada" - COALESCE(l."CantidadRecibida", 0) AS "CantidadATransferir", l."EstadoLinea",
           s."IDCentroGestionSolicitado" AS "IDCentroGestionOrigen", s."IDAlmacenOrigen",
           s."IDCentroGestionSolicitante" AS "IDCentroGestionDestino", s."IDAlmacenDestino", s."IDOperario"
      FROM "tbSolicitudTransferenciaLinea" l
      LEFT JOIN "tbSolicitudTransferenciaCabecera" s ON s."IDSolicitud" = l."IDSolicitud"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo";
-- The counters the transfer notes number from.
CREATE VIEW "VContadorTransferencia" AS
    SELECT * FROM "AdvEntidadContador" WHERE "Entidad" = 'RecepcionTransferenciaCabecera';
