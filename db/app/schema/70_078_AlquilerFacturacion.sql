-- 078 Obra: what the rental invoicing's calculation reads (CalculoFacturacion.GetLineasFacturacionAlquiler:
-- the lines still to bill of a customer's rentals, which the customers' risk analysis, 115 CIBloqueoCltes'
-- "Lanzar Cálculo del Riesgo", adds up with rental management on). The delivery note types of a rental
-- are parameters: deposit notes take the material out (TALBDEPOS), return notes bring it back
-- (TALBRETALQ) and consumption notes keep it for good (TALBCONSUM).

-- The delivery note lines with their note. A line of a return or consumption note returns the deposit
-- line of its project, article and lot that went out last before it (IDLineaAlbaranDeposito; its
-- ConsumoAlquiler tells a consumption). A deposit line's rental ends on the day its last return came
-- back (FechaFinAlquiler). The rental's hour is that of its date (HoraAlquiler).
CREATE OR REPLACE VIEW "vAlbaranVentaLinea" AS
WITH p AS (
    SELECT max(CASE WHEN "IDParametro" = 'TALBDEPOS' THEN btrim("Valor") END) AS dep,
           max(CASE WHEN "IDParametro" = 'TALBRETALQ' THEN btrim("Valor") END) AS ret,
           max(CASE WHEN "IDParametro" = 'TALBCONSUM' THEN btrim("Valor") END) AS cons
      FROM "tbParametro"),
b AS (
    SELECT l."IDLineaAlbaran", c."IDAlbaran", c."NAlbaran", c."FechaAlbaran", c."IDTipoAlbaran", c."IDCliente", l."IDObra", l."IDTrabajo",
           l."IdLineaMaterial" AS "IDLineaMaterial", l."IDArticulo", l."DescArticulo", l."Lote", l."IDAlmacen", l."QServida", l."Precio", l."Dto1", l."Dto2",
           l."Dto3", l."Importe", l."Regalo", coalesce(l."FechaAlquiler", c."FechaAlbaran") AS "FechaAlquiler",
           coalesce(l."FechaAlquiler", c."FechaAlbaran") AS "HoraAlquiler",
           (c."IDTipoAlbaran" = p.cons) AS "ConsumoAlquiler",
           d."IDLineaAlbaran" AS "IDLineaAlbaranDeposito"
      FROM "tbAlbaranVentaLinea" l
      JOIN "tbAlbaranVentaCabecera" c ON c."IDAlbaran" = l."IDAlbaran"
     CROSS JOIN p
      LEFT JOIN LATERAL (
           SELECT dl."IDLineaAlbaran"
             FROM "tbAlbaranVentaLinea" dl
             JOIN "tbAlbaranVentaCabecera" dc ON dc."IDAlbaran" = dl."IDAlbaran"
            WHERE c."IDTipoAlbaran" IN (p.ret, p.cons) AND dc."IDTipoAlbaran" = p.dep
              AND dl."IDObra" = l."IDObra" AND dl."IDArticulo" = l."IDArticulo" AND coalesce(dl."Lote", '') = coalesce(l."Lote", '')
              AND coalesce(dl."FechaAlquiler", dc."FechaAlbaran") <= coalesce(l."FechaAlquiler", c."FechaAlbaran")
            ORDER BY coalesce(dl."FechaAlquiler", dc."FechaAlbaran") DESC, dl."IDLineaAlbaran" DESC
            LIMIT 1) d ON true)
SELECT b.*, (SELECT max(r."FechaAlquiler") FROM b r WHERE r."IDLineaAlbaranDeposito" = b."IDLineaAlbaran") AS "FechaFinAlquiler"
  FROM b;

-- The delivery note lines of the rentals (projects of TipoMnto 1) as the calculation bills them: how
-- the line is billed as a rental (its project material line's type, else its article's; 0 a sale), the
-- project, job and customer with its billing day and conditions, the last invoice of the line, what of
-- it was still out at that invoice (QPendienteDevolverAInicio) and what of it no invoice took yet
-- (QSinFacturar).
CREATE OR REPLACE VIEW "vAlquilerFacturacionAlbaranes" AS
SELECT v."IDAlbaran", v."NAlbaran", v."FechaAlbaran", v."IDTipoAlbaran", v."IDLineaAlbaran", v."IDCliente", cl."DescCliente",
       coalesce(o."DiaFacturacion", cl."DiaFacturacion") AS "DiaFacturacion",
       coalesce(m."TipoFactAlquiler", a."TipoFactAlquiler", 0) AS "TipoFactAlquiler",
       v."IDObra", o."NObra", v."IDTrabajo", t."CodTrabajo", coalesce(l."PedidoCliente", t."PedidoCliente") AS "PedidoCliente",
       v."IDLineaMaterial", v."IDArticulo", v."DescArticulo", v."Lote", v."FechaAlquiler", v."HoraAlquiler",
       coalesce(v."QServida", 0) AS "QServida", coalesce(v."Precio", 0) AS "Precio", coalesce(v."Dto1", 0) AS "Dto1",
       coalesce(v."Dto2", 0) AS "Dto2", coalesce(v."Dto3", 0) AS "Dto3", coalesce(v."Regalo", false) AS "Regalo",
       coalesce(l."IDCentroGestion", o."IDCentroGestion") AS "IDCentroGestion", coalesce(l."IDFormaPago", o."IDFormaPago") AS "IDFormaPago",
       coalesce(l."IDCondicionPago", o."IDCondicionPago") AS "IDCondicionPago", o."IDDiaPago", l."IDTipoIva" AS "IDTipoIVA",
       c."IDMoneda", c."CambioA", c."CambioB", coalesce(o."FacturarDiasMinimos", false) AS "FacturarDiasMinimos",
       coalesce(m."NoFacturarDiasMinimos", false) AS "NoFacturarDiasMinimos", f."FechaUltimaFactura",
       coalesce(v."QServida", 0) - coalesce((SELECT sum(abs(coalesce(r."QServida", 0))) FROM "vAlbaranVentaLinea" r
                                              WHERE r."IDLineaAlbaranDeposito" = v."IDLineaAlbaran"
                                                AND r."FechaAlquiler" <= f."FechaUltimaFactura"), 0) AS "QPendienteDevolverAInicio",
       coalesce(v."QServida", 0) - coalesce(f."QFacturada", 0) AS "QSinFacturar"
  FROM "vAlbaranVentaLinea" v
  JOIN "tbAlbaranVentaLinea" l ON l."IDLineaAlbaran" = v."IDLineaAlbaran"
  JOIN "tbAlbaranVentaCabecera" c ON c."IDAlbaran" = v."IDAlbaran"
  JOIN "tbObraCabecera" o ON o."IDObra" = v."IDObra" AND o."TipoMnto" = 1
  LEFT JOIN "tbObraTrabajo" t ON t."IDTrabajo" = v."IDTrabajo"
  LEFT JOIN "tbObraMaterial" m ON m."IDLineaMaterial" = v."IDLineaMaterial"
  LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = v."IDArticulo"
  LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = v."IDCliente"
  LEFT JOIN LATERAL (
       SELECT max(fc."FechaFactura") AS "FechaUltimaFactura", sum(fl."Cantidad") AS "QFacturada"
         FROM "tbFacturaVentaLinea" fl
         JOIN "tbFacturaVentaCabecera" fc ON fc."IDFactura" = fl."IDFactura"
        WHERE fl."IDLineaAlbaran" = v."IDLineaAlbaran") f ON true;

-- The jobs billed as rentals themselves (their TipoFactAlquiler), from their start (the project's when
-- they have none) to their end: the project, customer and conditions, the day their billing reached
-- (the last billed entry of the job, FechaUltimaFacturacion) and the price of their article in the
-- project's rental rate (0 without one).
CREATE OR REPLACE VIEW "vAlquilerFacturacionOT" AS
SELECT t."IDTrabajo", t."IDObra", o."NObra", t."CodTrabajo", t."DescTrabajo", coalesce(t."PedidoCliente", o."NumeroPedido") AS "PedidoCliente",
       o."IDCliente", cl."DescCliente", coalesce(t."TipoFactAlquiler", 0) AS "TipoFactAlquiler",
       coalesce(o."DiaFacturacion", cl."DiaFacturacion") AS "DiaFacturacion", coalesce(t."FechaInicio", o."FechaInicio") AS "FechaInicio",
       t."FechaFin", (SELECT max(tf."FechaHastaFacturar") FROM "tbObraTrabajoFacturacion" tf
                       WHERE tf."IDTrabajo" = t."IDTrabajo" AND coalesce(tf."Facturado", false)) AS "FechaUltimaFacturacion",
       t."IDArticulo", a."DescArticulo",
       coalesce((SELECT ta."Precio" FROM "tbObraTarifaAlquiler" ta
                  WHERE ta."IDObra" = t."IDObra" AND ta."Tipo" = 0 AND ta."IDArticulo" = t."IDArticulo"
                  ORDER BY ta."Orden", ta."IDObraTarifaAlquiler" LIMIT 1), 0) AS "Precio",
       coalesce(t."IDCentroGestion", o."IDCentroGestion") AS "IDCentroGestion", coalesce(t."IDFormaPago", o."IDFormaPago") AS "IDFormaPago",
       coalesce(t."IDCondicionPago", o."IDCondicionPago") AS "IDCondicionPago", coalesce(t."IDDiaPago", o."IDDiaPago") AS "IDDiaPago",
       coalesce(t."IDTipoIva", o."IDTipoIva") AS "IDTipoIVA", o."IDMoneda", o."CambioA", o."CambioB",
       coalesce(o."FacturarDiasMinimos", false) AS "FacturarDiasMinimos"
  FROM "tbObraTrabajo" t
  JOIN "tbObraCabecera" o ON o."IDObra" = t."IDObra"
  LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = o."IDCliente"
  LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = t."IDArticulo";

-- The counters a delivery note line of a machine (its lot is the asset) was read on: the readings
-- taken with the line (tbPreventivoContadorHist.IDLineaAlbaran) name the counter and the asset
-- (NSerie). A counter whose machine's article names a billing article (IDArticuloFacturacion) is
-- billed apart, through that article (NecesitaArtFacturacion). The machine's counter holds its daily
-- usage limit and the price increase of what goes over it.
ALTER TABLE "tbActivoContador" ADD COLUMN IF NOT EXISTS "LimiteOcupacionDiaria" double precision,
  ADD COLUMN IF NOT EXISTS "PorcIncrementoPrecio" double precision;
CREATE OR REPLACE VIEW "vAlquilerContadoresLineasAlbaranConMedidas" AS
SELECT DISTINCT h."IDLineaAlbaran", h."IDContadorPrev", pc."DescContadorPrev", h."IDActivo" AS "NSerie", ac."DescActivo",
       ac."IDArticulo", (a."IDArticuloFacturacion" IS NOT NULL) AS "NecesitaArtFacturacion",
       cc."LimiteOcupacionDiaria", cc."PorcIncrementoPrecio"
  FROM "tbPreventivoContadorHist" h
  JOIN "tbPreventivoContador" pc ON pc."IDContadorPrev" = h."IDContadorPrev"
  LEFT JOIN "tbMaestroActivo" ac ON ac."IDActivo" = h."IDActivo"
  LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = ac."IDArticulo"
  LEFT JOIN "tbActivoContador" cc ON cc."IDContadorPrev" = h."IDContadorPrev" AND cc."IDActivo" = h."IDActivo"
 WHERE h."IDLineaAlbaran" IS NOT NULL;
