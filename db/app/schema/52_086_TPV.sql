-- 086 TPV: the point of sale's business part. A till's sale is a sales delivery note marked Ticket
-- (or an invoice) with the till (IDTPV), seller (IDVendedorTPV), session (IDCierre) and its
-- payments (tbAlbaranVentaFormaPago); the till's sessions and their counted money (tbTPVCaja,
-- tbTPVCajaMoneda, the denominations in tbMonedasUnidades); vouchers (tbTPVVale: one row when a
-- voucher is issued, one more for each sale that spends part of it); loyalty cards; requests and
-- receipts of transfers between shops.
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "Ticket" boolean DEFAULT true;
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "IDCentroGestion" varchar(10);
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "IDTPV" varchar(10);
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "IDVendedorTPV" varchar(10);
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "IDCierre" integer;
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "Arqueo" boolean DEFAULT false;
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "Aparcado" boolean DEFAULT false;
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "TipoDocumento" integer DEFAULT 0;
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "IDTarjetaFidelizacion" varchar(25);
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "IDFormaPago" varchar(10);
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "IDTarifa" varchar(10);
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "Texto" text;
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "NTicketDesconectado" varchar(25);
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "IDCentroGestion" varchar(10);
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "IDTPV" varchar(10);
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "IDCierre" integer;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "Arqueo" boolean DEFAULT false;
ALTER TABLE "tbDiarioCaja" ADD COLUMN IF NOT EXISTS "IDTPV" varchar(10);
ALTER TABLE "tbDiarioCaja" ADD COLUMN IF NOT EXISTS "IDCentroGestion" varchar(10);
ALTER TABLE "tbDiarioCaja" ADD COLUMN IF NOT EXISTS "IDCierre" integer;
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "PuntosMarketing" integer DEFAULT 0;

CREATE TABLE "tbAlbaranVentaFormaPago" (
    "IDAlbVentaFormaPago" integer NOT NULL PRIMARY KEY,
    "IDAlbaran" integer NOT NULL,
    "IDFormaPago" varchar(10),
    "Importe" double precision DEFAULT 0,
    "ImporteA" double precision DEFAULT 0,
    "ImporteB" double precision DEFAULT 0,
    "Entregado" double precision DEFAULT 0,
    "IDVale" varchar(25),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbTPVCaja" (
    "ID" integer NOT NULL PRIMARY KEY,
    "IDTPV" varchar(10) NOT NULL,
    "IDCentroGestion" varchar(10),
    "IDOperario" varchar(10),
    "Fecha" timestamp NOT NULL,
    "HoraDesde" timestamp,
    "HoraHasta" timestamp,
    "SaldoInicial" double precision DEFAULT 0,
    "SaldoFinal" double precision DEFAULT 0,
    "DiferenciaCaja" double precision DEFAULT 0,
    "Cerrado" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbMonedasUnidades" (
    "IDMonedaUnidad" integer NOT NULL PRIMARY KEY,
    "IDMoneda" varchar(10),
    "DescUnidad" varchar(100),
    "Factor" double precision,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbTPVCajaMoneda" (
    "IDTPVCajaMoneda" integer NOT NULL PRIMARY KEY,
    "ID" integer NOT NULL,
    "IDMonedaUnidad" integer,
    "Cantidad" double precision DEFAULT 0,
    "Importe" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbTPVVale" (
    "IDVale" varchar(25) NOT NULL,
    "IDAlbaran" integer NOT NULL DEFAULT 0,
    "Importe" double precision DEFAULT 0,
    "FechaCaducidad" timestamp,
    "SaldarTotal" boolean DEFAULT false,
    "Saldado" boolean DEFAULT false,
    "Observaciones" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDVale", "IDAlbaran")
);

CREATE TABLE "tbTarjetaFidelizacion" (
    "IDTarjetaFidelizacion" varchar(25) NOT NULL PRIMARY KEY,
    "IDCliente" varchar(25),
    "Puntos" integer DEFAULT 0,
    "FechaAlta" timestamp,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbPCCentroGestionFormaPago" (
    "IDCentroGestion" varchar(10) NOT NULL,
    "IDMaquina" varchar(50) NOT NULL,
    "IDFormaPago" varchar(10) NOT NULL,
    "IDBancoPropio" varchar(10),
    "PredContado" boolean DEFAULT false,
    "PredTarjeta" boolean DEFAULT false,
    "PredVale" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDCentroGestion", "IDMaquina", "IDFormaPago")
);

CREATE TABLE "tbMaestroTPVRecurso" (
    "IDRecurso" varchar(25) NOT NULL PRIMARY KEY,
    "DescRecurso" varchar(100),
    "IDGrafico" varchar(10),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbSolicitudTransferenciaCabecera" (
    "IDSolicitud" integer NOT NULL PRIMARY KEY,
    "NSolicitud" varchar(25),
    "IDContador" varchar(10),
    "FechaSolicitud" timestamp,
    "IDCentroGestionSolicitante" varchar(10),
    "IDCentroGestionSolicitado" varchar(10),
    "IDAlmacenOrigen" varchar(10),
    "IDAlmacenDestino" varchar(10),
    "IDOperario" varchar(10),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbSolicitudTransferenciaLinea" (
    "IdSolicitudLinea" integer NOT NULL PRIMARY KEY,
    "IDSolicitud" integer NOT NULL,
    "IDArticulo" varchar(25),
    "CantidadSolicitada" double precision DEFAULT 0,
    "CantidadRecibida" double precision DEFAULT 0,
    "EstadoLinea" integer DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbAlbaranTransferenciaCabecera" (
    "IDAlbaranTransferencia" integer NOT NULL PRIMARY KEY,
    "NAlbaranTransferencia" varchar(25),
    "IDContador" varchar(10),
    "FechaAlbaran" timestamp,
    "IDSolicitud" integer,
    "IDCentroGestionSolicitante" varchar(10),
    "IDCentroGestionSolicitado" varchar(10),
    "IDAlmacenOrigen" varchar(10),
    "IDAlmacenDestino" varchar(10),
    "IDOperario" varchar(10),
    "NMovimiento" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbAlbaranTransferenciaLinea" (
    "IDAlbaranTransferenciaLinea" integer NOT NULL PRIMARY KEY,
    "IdAlbaranTransferencia" integer NOT NULL,
    "IdSolicitudLinea" integer,
    "IDArticulo" varchar(25),
    "DescArticulo" varchar(300),
    "IdCentroGestionOrigen" varchar(10),
    "IDCentroGestionDestino" varchar(10),
    "IDAlmacenOrigen" varchar(10),
    "IDAlmacenDestino" varchar(10),
    "CantidadTransferida" double precision DEFAULT 0,
    "QRecepcionada" double precision DEFAULT 0,
    "FechaTransferenciaReal" timestamp,
    "EstadoStock" integer DEFAULT 0,
    "IDMovimiento" integer,
    "IDMovimientoSalida" integer,
    "IDMovimientoEntrada" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- A sale's payments with the name of each payment method (the till's totals, paid and change).
CREATE VIEW "vFrmTPVFormaPago" AS
SELECT fp."IDAlbVentaFormaPago", fp."IDAlbaran", fp."IDFormaPago", f."DescFormaPago", fp."Importe", fp."Entregado", fp."IDVale"
FROM "tbAlbaranVentaFormaPago" fp
LEFT JOIN "tbMaestroFormaPago" f ON f."IDFormaPago" = fp."IDFormaPago";

-- The cash a session took: its sales' payments in the centre's cash payment method (PredContado).
CREATE VIEW "vTPVCierreEfectivo" AS
SELECT c."IDCierre", SUM(fp."Importe") AS "ImporteEfectivo"
FROM "tbAlbaranVentaCabecera" c
JOIN "tbAlbaranVentaFormaPago" fp ON fp."IDAlbaran" = c."IDAlbaran"
JOIN "tbCentroGestionFormaPago" cg ON cg."IDCentroGestion" = c."IDCentroGestion" AND cg."IDFormaPago" = fp."IDFormaPago"
WHERE cg."PredContado" = true AND c."IDCierre" IS NOT NULL
GROUP BY c."IDCierre";

-- The money a session paid out (0) and took in (1) through the cash journal.
CREATE VIEW "vTPVCierreEfectivoMov" AS
SELECT d."IDCierre", d."IDTipoMovimiento", SUM(d."ImporteA") AS "ImporteMov"
FROM "tbDiarioCaja" d
WHERE d."IDCierre" IS NOT NULL
GROUP BY d."IDCierre", d."IDTipoMovimiento";

-- The tickets of a day (and of a session): how many, the first and the last number.
CREATE VIEW "vRptResumenTickets" AS
SELECT c."IDTPV", c."IDCentroGestion", c."FechaAlbaran", COUNT(*) AS "Cuenta", MIN(c."NAlbaran") AS "Desde", MAX(c."NAlbaran") AS "Hasta"
FROM "tbAlbaranVentaCabecera" c
WHERE c."Ticket" = true AND c."IDTPV" IS NOT NULL
GROUP BY c."IDTPV", c."IDCentroGestion", c."FechaAlbaran";

CREATE VIEW "vrptArqueoTicketAlbaran" AS
SELECT c."IDTPV", c."IDCentroGestion", c."FechaAlbaran", c."IDCierre", COUNT(*) AS "Cuenta", MIN(c."NAlbaran") AS "Desde", MAX(c."NAlbaran") AS "Hasta"
FROM "tbAlbaranVentaCabecera" c
WHERE c."Ticket" = true AND c."IDTPV" IS NOT NULL
GROUP BY c."IDTPV", c."IDCentroGestion", c."FechaAlbaran", c."IDCierre";

-- The till's sales and invoices a cash count marks (Arqueo). A sale shows its state (Estado: the
-- tab's Facturado filter, the rows it colours), whether it is a ticket paid in the centre's cash
-- method and its total as Importe (the cash management's total of cash tickets, frmGestionCaja).
CREATE VIEW "vFrmTPVVentasAlbArqueo" AS
SELECT c."IDAlbaran", c."NAlbaran", c."FechaAlbaran", c."IDCentroGestion", c."IDTPV", c."IDCierre", c."Arqueo", c."ImpTotal",
       c."Estado", c."Ticket", COALESCE(cg."PredContado", false) AS "PredContado", c."ImpTotal" AS "Importe"
FROM "tbAlbaranVentaCabecera" c
LEFT JOIN "tbCentroGestionFormaPago" cg ON cg."IDCentroGestion" = c."IDCentroGestion" AND cg."IDFormaPago" = c."IDFormaPago"
WHERE c."IDTPV" IS NOT NULL;

CREATE VIEW "vFrmTPVVentasFactArqueo" AS
SELECT f."IDFactura", f."NFactura", f."FechaFactura", f."IDCentroGestion", f."IDTPV", f."IDCierre", f."Arqueo"
FROM "tbFacturaVentaCabecera" f
WHERE f."IDTPV" IS NOT NULL;

-- The invoices made from a sale, to undo the sale: each with its posting state.
CREATE VIEW "vTPVDeshacerVenta" AS
SELECT DISTINCT al."IDAlbaran", fl."IDFactura", f."Estado"
FROM "tbAlbaranVentaLinea" al
JOIN "tbFacturaVentaLinea" fl ON fl."IDLineaAlbaran" = al."IDLineaAlbaran"
JOIN "tbFacturaVentaCabecera" f ON f."IDFactura" = fl."IDFactura";

-- The items whose loyalty points follow their standard price.
CREATE VIEW "vCIPuntoFidelizacionTPV" AS
SELECT a."IDArticulo", a."DescArticulo", a."PrecioEstandarA", a."PuntosMarketing", a."IDTipo", a."IDFamilia", a."IDSubfamilia"
FROM "tbMaestroArticulo" a;
