-- 052 Programa: the customers' delivery programmes (ProgramaCabecera, ProgramaLinea and the history
-- of the changes of their lines, HistPrograma; 077 Negocio) and what they are called off with: the
-- open sales order a programme makes (ProcesoPedidoVenta.GeneraPedidoVentaAbierto), the order lines
-- that come from a programme, their delivery notes and invoices.
CREATE TABLE "tbProgramaCabecera" (
    "IDPrograma" varchar(25) NOT NULL PRIMARY KEY,
    "IDContador" varchar(10),
    "DescPrograma" varchar(300),
    "ProgramaCliente" varchar(50),
    "FechaPrograma" timestamp,
    "IDCliente" varchar(25),
    "IDAlmacen" varchar(10),
    "IDCentroGestion" varchar(10),
    "IDMoneda" varchar(10),
    "IDDireccionEnvio" integer,
    "IDAlmacenEnvio" varchar(10),
    "IDArticulo" varchar(25),
    "IDPedido" integer,
    "Activo" boolean DEFAULT true,
    "EDI" boolean DEFAULT false,
    "Texto" text,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbProgramaLinea" (
    "IDLineaPrograma" integer NOT NULL PRIMARY KEY,
    "IDPrograma" varchar(25) NOT NULL,
    "IDOrdenLinea" integer DEFAULT 1,
    "IDArticulo" varchar(25),
    "DescArticulo" varchar(300),
    "RefCliente" varchar(50),
    "IDAlmacen" varchar(10),
    "IDUDMedida" varchar(10),
    "IDUDInterna" varchar(10),
    "IDTipoIVA" varchar(10),
    "QPrevista" double precision DEFAULT 0,
    "QInterna" double precision DEFAULT 0,
    "QConfirmada" double precision DEFAULT 0,
    "QServida" double precision DEFAULT 0,
    "Confirmada" integer DEFAULT 0,
    "FechaConfirmacion" timestamp,
    "FechaEntrega" timestamp,
    "UdValoracion" double precision DEFAULT 1,
    "Precio" double precision DEFAULT 0,
    "Dto1" double precision DEFAULT 0,
    "Dto2" double precision DEFAULT 0,
    "Dto3" double precision DEFAULT 0,
    "Importe" double precision DEFAULT 0,
    "SeguimientoTarifa" varchar(300),
    "IDLineaOfertaDetalle" integer,
    "NumOferta" varchar(25),
    "Texto" text,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbHistPrograma" (
    "IDHistPrograma" integer NOT NULL PRIMARY KEY,
    "IDLineaPrograma" integer NOT NULL,
    "IDPrograma" varchar(25),
    "ModificacionCantidades" boolean DEFAULT false,
    "CantidadAntigua" double precision,
    "CantidadNueva" double precision,
    "AlteracionFecha" boolean DEFAULT false,
    "FechaEntregaAntigua" timestamp,
    "FechaEntregaNueva" timestamp,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The open order of a programme: its warehouse, centre and the customer's programme number; the
-- programme an order line comes from; the delivery note line an invoice line comes from.
ALTER TABLE "tbPedidoVentaCabecera" ADD COLUMN IF NOT EXISTS "IDAlmacen" varchar(10);
ALTER TABLE "tbPedidoVentaCabecera" ADD COLUMN IF NOT EXISTS "IDCentroGestion" varchar(10);
ALTER TABLE "tbPedidoVentaCabecera" ADD COLUMN IF NOT EXISTS "PedidoCliente" varchar(50);
ALTER TABLE "tbPedidoVentaLinea" ADD COLUMN IF NOT EXISTS "IDPrograma" varchar(25);
ALTER TABLE "tbFacturaVentaLinea" ADD COLUMN IF NOT EXISTS "IDLineaAlbaran" integer;
-- Choosing the management centre takes its active principal warehouse.
ALTER TABLE "tbMaestroAlmacen" ADD COLUMN IF NOT EXISTS "Activo" boolean DEFAULT true;
ALTER TABLE "tbMaestroAlmacen" ADD COLUMN IF NOT EXISTS "Principal" boolean DEFAULT false;

-- The programme shown, with the customer's name and the shipping address chosen.
CREATE VIEW "frmMntoPrograma" AS
    SELECT p.*, COALESCE(d."RazonSocial", c."RazonSocial") AS "RazonSocial", c."CifCliente", d."Direccion",
           d."CodPostal", d."Poblacion", d."Provincia"
      FROM "tbProgramaCabecera" p
      LEFT JOIN "tbMaestroCliente" c ON c."IDCliente" = p."IDCliente"
      LEFT JOIN "tbClienteDireccion" d ON d."IDDireccion" = p."IDDireccionEnvio";

CREATE VIEW "vfrmMntoProgramaLinea" AS
    SELECT l.* FROM "tbProgramaLinea" l;

-- The articles that are sold or bought, as the article searches list them.
CREATE VIEW "vNegArticuloCompraVenta" AS
    SELECT a."IDArticulo", a."DescArticulo", a."IDTipo", a."IDFamilia", a."Activo", a."Compra", a."Venta"
      FROM "tbMaestroArticulo" a;

-- What is still to deliver of a programme, by article, year and month (frmPlanEntrega).
CREATE VIEW "vFrmProgramaPlanEntregas" AS
    SELECT l."IDPrograma", l."IDArticulo", max(l."DescArticulo") AS "DescArticulo",
           CAST(extract(year FROM l."FechaEntrega") AS integer) AS "Año",
           CAST(extract(month FROM l."FechaEntrega") AS integer) AS "Mes",
           sum(COALESCE(l."QPrevista", 0) - COALESCE(l."QServida", 0)) AS "QPendiente"
      FROM "tbProgramaLinea" l
     WHERE l."FechaEntrega" IS NOT NULL
     GROUP BY l."IDPrograma", l."IDArticulo", extract(year FROM l."FechaEntrega"), extract(month FROM l."FechaEntrega");

CREATE VIEW "vFrmHistPrograma" AS
    SELECT h.* FROM "tbHistPrograma" h;

-- The delivery notes of an order, and the invoices of a delivery note.
CREATE VIEW "vFrmMntoProgramasAlbaranes" AS
    SELECT DISTINCT l."IDPedido", a."IDAlbaran", a."NAlbaran", a."FechaAlbaran"
      FROM "tbAlbaranVentaLinea" l JOIN "tbAlbaranVentaCabecera" a ON a."IDAlbaran" = l."IDAlbaran"
     WHERE l."IDPedido" IS NOT NULL;
CREATE VIEW "vFrmMntoProgramasFacturas" AS
    SELECT DISTINCT al."IDPedido", al."IDAlbaran", f."IDFactura", f."NFactura", f."FechaFactura"
      FROM "tbFacturaVentaLinea" fl
      JOIN "tbAlbaranVentaLinea" al ON al."IDLineaAlbaran" = fl."IDLineaAlbaran"
      JOIN "tbFacturaVentaCabecera" f ON f."IDFactura" = fl."IDFactura";
