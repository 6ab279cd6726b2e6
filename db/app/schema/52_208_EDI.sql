-- 208 EDI: the EDI orders read from files (their headers and lines, with the errors found while
-- checking them against the customers, addresses and articles), the formats that read and write
-- EDI files, payment forms, states, versions and errors of the readers, the history kept of the
-- orders integrated, and the views the integration reads (the lines to integrate, the programme and
-- order lines made from an EDI order, the last delivery note and quantity Expertis served).
CREATE TABLE "tbEDIPedidoVentaCabecera" (
    "IDPedidoEDI" integer NOT NULL PRIMARY KEY,
    "ClaveEDI" varchar(8),
    "CompradorEDI" varchar(17),
    "EmisorEDI" varchar(17),
    "Receptor" varchar(17),
    "IDConsignatario" varchar(17),
    "IDConsignatarioFactura" varchar(17),
    "Estado" integer DEFAULT 0,
    "FuncionPedido" integer,
    "PedidoCliente" varchar(50),
    "FechaPedido" timestamp,
    "FechaEntrega" timestamp,
    "PedidoAbierto" varchar(25),
    "Departamento" varchar(17),
    "Sucursal" varchar(17),
    "Muelle" varchar(25),
    "PuntoDescarga" varchar(25),
    "IDUltimoAlbaran" integer DEFAULT 0,
    "QContratada" double precision DEFAULT 0,
    "QAcumuladaPrograma" double precision DEFAULT 0,
    "QAcumuladaRecibida" double precision DEFAULT 0,
    "QAcumuladaRetrasada" double precision DEFAULT 0,
    "IDCliente" varchar(25),
    "IDGrupo" varchar(25),
    "IDDireccionEnvio" integer,
    "IDDireccionFactura" integer,
    "IDPrograma" varchar(25),
    "IDPedido" integer,
    "IDArticulo" varchar(25),
    "IDFormaPago" varchar(10),
    "IDCondicionPago" varchar(10),
    "IDCondicionEnvio" varchar(10),
    "Vendedor" varchar(17),
    "ObservacionesComerciales" text,
    "Texto" text,
    "Errores" text,
    "Mantener" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbEDIPedidoVentaLinea" (
    "IDLineaPedido" integer NOT NULL PRIMARY KEY,
    "IDPedidoEDI" integer,
    "ClaveEDI" varchar(8),
    "ClaveLineaEDI" varchar(8),
    "IDAlmacen" varchar(10),
    "RefCliente" varchar(50),
    "RefEAN" varchar(17),
    "DUN14" varchar(17),
    "Revision" varchar(25),
    "DescRefCliente" varchar(300),
    "FechaEntrega" timestamp,
    "QProgramada" double precision DEFAULT 0,
    "IDEstadoEDI" varchar(10),
    "IDUDMedida" varchar(10),
    "Precio" double precision DEFAULT 0,
    "Factor" double precision DEFAULT 0,
    "Muelle" varchar(25),
    "PuntoDescarga" varchar(25),
    "IDArticulo" varchar(25),
    "DescArticulo" varchar(300),
    "IDCliente" varchar(25),
    "IDTipoIva" varchar(10),
    "Texto" text,
    "Errores" text,
    "Procesar" boolean DEFAULT true,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- A format's lines: what it reads or writes (Entidad: 1 orders, 2 delivery notes, 3 invoices),
-- in which layout (TipoFormato: 0 the program's, 1 another), from or to which folder.
CREATE TABLE "tbEDIFormatoLineas" (
    "IDEDIFormato" varchar(10) NOT NULL,
    "Entidad" integer NOT NULL,
    "DescEDIFormato" varchar(100),
    "TipoFormato" integer DEFAULT 0,
    "IDVersion" integer,
    "DirectorioFichero" varchar(255),
    "DirectorioCopia" varchar(255),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDEDIFormato", "Entidad")
);

CREATE TABLE "tbMaestroVersionEDI" (
    "IDVersion" integer NOT NULL PRIMARY KEY,
    "DescVersion" varchar(100),
    "Pedido" boolean DEFAULT false,
    "Albaran" boolean DEFAULT false,
    "Factura" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbEDIFormaPago" (
    "IDFormaPago" varchar(10) NOT NULL PRIMARY KEY,
    "FormaPagoEDI" varchar(10),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbEDIEstado" (
    "IDEstado" varchar(10) NOT NULL PRIMARY KEY,
    "DescEstado" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbEDIError" (
    "IDError" integer NOT NULL PRIMARY KEY,
    "DescError" text,
    "Segmento" varchar(10),
    "Tabla" varchar(100),
    "Procedimiento" text,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The history of the EDI orders read: copies of their headers and lines, and of the programme and
-- order lines that stood when they were read (UpdateHistoricos). An order kept (Mantener) is copied
-- again each time the orders are read, so each copy is keyed by a number of its own.
CREATE TABLE "tbEDIHistoricoCabecera" (
    "IDHistorico" serial PRIMARY KEY,
    "IDPedidoEDI" integer,
    "ClaveEDI" varchar(8),
    "IDConsignatario" varchar(17),
    "PedidoCliente" varchar(50),
    "FechaPedido" timestamp,
    "FechaEntrega" timestamp,
    "IDCliente" varchar(25),
    "DescCliente" varchar(300),
    "IDArticulo" varchar(25),
    "IDPrograma" varchar(25),
    "IDPedido" integer,
    "IDUltimoAlbaran" integer,
    "QAcumuladaRecibida" double precision,
    "QAcumuladaPrograma" double precision,
    "QAcumuladaRetrasada" double precision,
    "Errores" text,
    "FechaLectura" timestamp DEFAULT now(),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbEDIHistoricoLinea" (
    "IDHistoricoLinea" serial PRIMARY KEY,
    "IDLineaPedido" integer,
    "IDPedidoEDI" integer,
    "IDArticulo" varchar(25),
    "DescArticulo" varchar(300),
    "RefCliente" varchar(50),
    "FechaEntrega" timestamp,
    "QProgramada" double precision,
    "Precio" double precision,
    "Equivalencia" integer,
    "Errores" text,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbEDIHistoricoPrograma" (
    "IDHistoricoPrograma" serial PRIMARY KEY,
    "IDPedidoEDI" integer,
    "IDLineaPrograma" integer,
    "IDPrograma" varchar(25),
    "IDArticulo" varchar(25),
    "FechaEntrega" timestamp,
    "QPrevista" double precision,
    "QConfirmada" double precision,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbEDIHistoricoPedido" (
    "IDHistoricoPedido" serial PRIMARY KEY,
    "IDPedidoEDI" integer,
    "IDLineaPedido" integer,
    "IDPedido" integer,
    "IDArticulo" varchar(25),
    "FechaEntrega" timestamp,
    "QPedida" double precision,
    "QServida" double precision,
    "Estado" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- What the EDI readers and the integration use of the customers, their addresses and articles,
-- the programmes, the sales orders and delivery notes.
ALTER TABLE "tbClienteDireccion" ADD COLUMN IF NOT EXISTS "IDConsignatario" varchar(17);
ALTER TABLE "tbClienteDireccion" ADD COLUMN IF NOT EXISTS "Predeterminada" boolean DEFAULT false;
ALTER TABLE "tbProgramaLinea" ADD COLUMN IF NOT EXISTS "Muelle" varchar(25);
ALTER TABLE "tbProgramaLinea" ADD COLUMN IF NOT EXISTS "PuntoDescarga" varchar(25);
ALTER TABLE "tbProgramaLinea" ADD COLUMN IF NOT EXISTS "Revision" varchar(25);
ALTER TABLE "tbProgramaLinea" ADD COLUMN IF NOT EXISTS "Eliminar" boolean DEFAULT false;
ALTER TABLE "tbProgramaLinea" ADD COLUMN IF NOT EXISTS "IDPedidoEDI" integer;
ALTER TABLE "tbPedidoVentaLinea" ADD COLUMN IF NOT EXISTS "Eliminar" boolean DEFAULT false;
ALTER TABLE "tbAlbaranVentaCabecera" ADD COLUMN IF NOT EXISTS "GeneradoFichero" boolean DEFAULT false;
ALTER TABLE "tbFacturaVentaCabecera" ADD COLUMN IF NOT EXISTS "GeneradoFichero" boolean DEFAULT false;

-- The articles of a customer by the customer's consignee (EDI codes of its articles).
CREATE VIEW "vAuxClienteArticuloCliente" AS
SELECT ac."IDCliente", ac."IDArticulo", ac."RefCliente", ac."DescRefCliente", ac."CodigoEDI", c."IDConsignatario"
  FROM "tbArticuloCliente" ac JOIN "tbMaestroCliente" c ON c."IDCliente" = ac."IDCliente";

-- The lines of the EDI orders with what the integration needs: the header's customer and programme,
-- whether the article is known (Equivalencia 1) and what the customer calls it.
CREATE VIEW "vCTLCIPedidosLineasEDI" AS
SELECT l."IDLineaPedido", l."IDPedidoEDI", l."ClaveEDI", l."ClaveLineaEDI", l."IDArticulo", l."DescArticulo",
       l."RefCliente", l."DescRefCliente", l."RefEAN", l."DUN14", l."Revision", l."IDAlmacen", l."FechaEntrega",
       l."QProgramada", l."IDUDMedida", l."Precio", l."Muelle", l."PuntoDescarga", l."IDEstadoEDI", l."Texto",
       l."Errores", l."Procesar", c."IDCliente", c."IDPrograma", c."PedidoCliente",
       CASE WHEN a."IDArticulo" IS NULL THEN 0 ELSE 1 END AS "Equivalencia"
  FROM "tbEDIPedidoVentaLinea" l
  JOIN "tbEDIPedidoVentaCabecera" c ON c."IDPedidoEDI" = l."IDPedidoEDI"
  LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo";

-- The lines of the programme an EDI order is linked to; a line not yet confirmed is one to
-- delete (Eliminar) when the EDI order brings the programme again.
CREATE VIEW "vCTLCIProgramasEDI" AS
SELECT c."IDPedidoEDI", pl."IDLineaPrograma", pl."IDPrograma", pl."IDArticulo", pl."DescArticulo", pl."RefCliente",
       pl."FechaEntrega", pl."QPrevista", pl."QConfirmada", pl."QServida", pl."Confirmada",
       COALESCE(pl."Eliminar", false) AS "Eliminar"
  FROM "tbEDIPedidoVentaCabecera" c JOIN "tbProgramaLinea" pl ON pl."IDPrograma" = c."IDPrograma";

-- The lines of the sales order an EDI order is linked to.
CREATE VIEW "vCTLCIPedidosEDI" AS
SELECT c."IDPedidoEDI", pl."IDLineaPedido", pl."IDPedido", pl."IDArticulo", pl."DescArticulo", pl."FechaEntrega",
       pl."QPedida", pl."QServida", pl."Estado", COALESCE(pl."Eliminar", false) AS "Eliminar"
  FROM "tbEDIPedidoVentaCabecera" c JOIN "tbPedidoVentaLinea" pl ON pl."IDPedido" = c."IDPedido";

-- What Expertis served a customer of an article: the quantity accumulated and the last date;
-- and its delivery notes by date.
CREATE VIEW "vCTLCIVerificacionCantidad" AS
SELECT a."IDCliente", l."IDArticulo", SUM(l."QServida") AS "QAcumulada", MAX(a."FechaAlbaran") AS "FechaAlbaran"
  FROM "tbAlbaranVentaLinea" l JOIN "tbAlbaranVentaCabecera" a ON a."IDAlbaran" = l."IDAlbaran"
 GROUP BY a."IDCliente", l."IDArticulo";

CREATE VIEW "vCTLCIVerificacionAlbaran" AS
SELECT DISTINCT a."IDAlbaran", a."NAlbaran", a."FechaAlbaran", a."IDCliente", l."IDArticulo"
  FROM "tbAlbaranVentaLinea" l JOIN "tbAlbaranVentaCabecera" a ON a."IDAlbaran" = l."IDAlbaran";

-- The rows copied to the history when the EDI orders are read again.
CREATE VIEW "vEDIHistoricoCabecera" AS
SELECT c."IDPedidoEDI", c."ClaveEDI", c."IDConsignatario", c."PedidoCliente", c."FechaPedido", c."FechaEntrega",
       c."IDCliente", cl."DescCliente", c."IDArticulo", c."IDPrograma", c."IDPedido", c."IDUltimoAlbaran",
       c."QAcumuladaRecibida", c."QAcumuladaPrograma", c."QAcumuladaRetrasada", c."Errores"
  FROM "tbEDIPedidoVentaCabecera" c LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente";

CREATE VIEW "vEDIHistoricoLinea" AS
SELECT "IDLineaPedido", "IDPedidoEDI", "IDArticulo", "DescArticulo", "RefCliente", "FechaEntrega", "QProgramada",
       "Precio", "Equivalencia", "Errores"
  FROM "vCTLCIPedidosLineasEDI";

CREATE VIEW "vCTLCIHistoricoPrograma" AS
SELECT "IDPedidoEDI", "IDLineaPrograma", "IDPrograma", "IDArticulo", "FechaEntrega", "QPrevista", "QConfirmada"
  FROM "vCTLCIProgramasEDI";

CREATE VIEW "vCTLCIHistoricoPedido" AS
SELECT "IDPedidoEDI", "IDLineaPedido", "IDPedido", "IDArticulo", "FechaEntrega", "QPedida", "QServida", "Estado"
  FROM "vCTLCIPedidosEDI";
