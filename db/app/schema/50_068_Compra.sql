-- 068 Compra: purchase types, requests (header, lines, specifications), supplier offers (header,
-- supplier lines, specifications), purchase contracts (header, lines) and the articles'
-- specification templates, with the views its business objects read. Keys of lines and
-- specifications are autonumeric values (AdminData.GetAutoNumeric); requests, offers and contracts
-- take their number from a counter.

-- Purchase types (entity TipoCompra).
CREATE TABLE "tbMaestroTipoCompra" (
    "IDTipoCompra" varchar(10) NOT NULL PRIMARY KEY,
    "DescTipoCompra" varchar(100),
    "Facturable" boolean DEFAULT true,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Purchase requests (SolicitudCompraCabecera): who asks (operator, management centre) and by when
-- the offers must answer (FechaTopeResp); IDObra/IDTrabajo when the request is for a site work.
CREATE TABLE "tbSolicitudCompraCabecera" (
    "IDSolicitud" varchar(25) NOT NULL PRIMARY KEY,
    "IDContador" varchar(10),
    "DescSolicitud" varchar(300),
    "FechaSolicitud" timestamp,
    "FechaTopeResp" timestamp,
    "IDOperario" varchar(10),
    "IDCentroGestion" varchar(10),
    "IDAlmacen" varchar(10),
    "IDObra" integer,
    "IDTrabajo" integer,
    "Observaciones" varchar(1000),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Request lines (SolicitudCompraLinea): QSolicitada in the purchase unit; QTramitada the part
-- already offered or ordered, QPendiente the rest; Estado is enumscEstado (0 pending, 1 processed,
-- 3 denied, 4 closed); the origin (maintenance order, site work material) when it came from one.
CREATE TABLE "tbSolicitudCompraLinea" (
    "IDLineaSolicitud" integer NOT NULL PRIMARY KEY,
    "IDSolicitud" varchar(25) NOT NULL,
    "IDArticulo" varchar(25),
    "DescArticulo" varchar(300),
    "IDUdCompra" varchar(10),
    "IDAlmacen" varchar(10),
    "FechaEntrega" timestamp,
    "FechaTopeResp" timestamp,
    "QSolicitada" double precision DEFAULT 0,
    "QTramitada" double precision DEFAULT 0,
    "QPendiente" double precision DEFAULT 0,
    "IDProveedor" varchar(25),
    "Precio" double precision DEFAULT 0,
    "Dto1" double precision DEFAULT 0,
    "Dto2" double precision DEFAULT 0,
    "Dto3" double precision DEFAULT 0,
    "UDValoracion" double precision DEFAULT 1,
    "Estado" integer DEFAULT 0,
    "FechaEstado" timestamp,
    "IDMntoOTPrev" integer,
    "IDObra" integer,
    "IDTrabajo" integer,
    "IDLineaMaterial" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The specifications of a request line (SolicitudEspecificacion).
CREATE TABLE "tbSolicitudEspecificacion" (
    "IDLineaEspecificacion" integer NOT NULL PRIMARY KEY,
    "IDLineaSolicitud" integer NOT NULL,
    "DescEspecificacion" varchar(300),
    "Valor" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Supplier offers (OfertaCabecera): one article in a quantity (QOferta in IDUDCompra, QOfertaInterna
-- in the article's internal unit), asked of several suppliers (the lines); Estado is
-- enumOfertaCabecera, IDOrigenOferta enumofOrigen; AgrupadorOferta ties the offers asked together;
-- IDLineaSolicitud the request line it answers, IDPedido the order it ended in.
CREATE TABLE "tbOfertaCabecera" (
    "IDOferta" varchar(25) NOT NULL PRIMARY KEY,
    "IDContador" varchar(10),
    "DescOferta" varchar(300),
    "FechaOferta" timestamp,
    "Estado" integer DEFAULT 0,
    "FechaEstado" timestamp,
    "IDOrigenOferta" integer DEFAULT 0,
    "AgrupadorOferta" varchar(25),
    "IDArticulo" varchar(25),
    "IDUDCompra" varchar(10),
    "IDUDInterna" varchar(10),
    "QOferta" double precision DEFAULT 0,
    "QOfertaInterna" double precision DEFAULT 0,
    "PrecioUltimo" double precision,
    "FechaEntrega" timestamp,
    "FechaTopeResp" timestamp,
    "ObservacionInterna" varchar(1000),
    "IDLineaSolicitud" integer,
    "IDObra" integer,
    "IDTrabajo" integer,
    "IDLineaMaterial" integer,
    "IDMntoOTPrev" integer,
    "IDOperario" varchar(10),
    "IDCentroGestion" varchar(10),
    "IDDiaPago" varchar(10),
    "IDFormaPago" varchar(10),
    "IDCondicionPago" varchar(10),
    "IDFormaEnvio" varchar(10),
    "IDCondicionEnvio" varchar(10),
    "IDPedido" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The suppliers (or contacts, IDEmpresa) an offer is asked of (OfertaLinea): QCompra in the
-- supplier's unit (QOferta times Factor), the price offered and its amount, and whether the
-- request was sent, the offer confirmed and the line awarded; the terms the supplier gives.
CREATE TABLE "tbOfertaLinea" (
    "IDLineaOferta" integer NOT NULL PRIMARY KEY,
    "IDOferta" varchar(25) NOT NULL,
    "IDProveedor" varchar(25),
    "DescProveedor" varchar(300),
    "IDEmpresa" varchar(25),
    "DescEmpresa" varchar(300),
    "IDContacto" integer,
    "IDRefProv" varchar(50),
    "IDUDCompra" varchar(10),
    "Factor" double precision,
    "QCompra" double precision DEFAULT 0,
    "PrecioOfertado" double precision DEFAULT 0,
    "Dto1" double precision DEFAULT 0,
    "Dto2" double precision DEFAULT 0,
    "Dto3" double precision DEFAULT 0,
    "Importe" double precision DEFAULT 0,
    "IDMoneda" varchar(10),
    "Enviado" boolean DEFAULT false,
    "Confirmado" boolean DEFAULT false,
    "Adjudicado" boolean DEFAULT false,
    "FechaConf" timestamp,
    "FechaEntr" timestamp,
    "SuNumOferta" varchar(50),
    "IDFormaPago" varchar(10),
    "IDCondicionPago" varchar(10),
    "IDDiaPago" varchar(10),
    "IDFormaEnvio" varchar(10),
    "IDCondicionEnvio" varchar(10),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The specifications of an offer (OfertaEspecificacion), keyed by an autonumeric IDLineaOferta.
CREATE TABLE "tbOfertaEspecificacion" (
    "IDLineaOferta" integer NOT NULL PRIMARY KEY,
    "IDOferta" varchar(25) NOT NULL,
    "DescEspecificacion" varchar(300),
    "Valor" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The specification template of an article (Plantilla): the descriptions its request and offer
-- lines take.
CREATE TABLE "tbPlantilla" (
    "IDPlantilla" integer NOT NULL PRIMARY KEY,
    "IDArticulo" varchar(25) NOT NULL,
    "Descripcion" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Purchase contracts with a supplier (ContratoCabecera) in a currency, and their articles and prices
-- for a period (ContratoLinea).
CREATE TABLE "tbContratoCabecera" (
    "IDContrato" varchar(25) NOT NULL PRIMARY KEY,
    "IDContador" varchar(10),
    "DescContrato" varchar(300),
    "FechaContrato" timestamp,
    "IDCentroGestion" varchar(10),
    "IDProveedor" varchar(25),
    "IDMoneda" varchar(10),
    "CambioA" double precision DEFAULT 1,
    "CambioB" double precision DEFAULT 1,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbContratoLinea" (
    "IDLineaContrato" integer NOT NULL PRIMARY KEY,
    "IDContrato" varchar(25) NOT NULL,
    "IDArticulo" varchar(25),
    "DescArticulo" varchar(1000),
    "IDUDCompra" varchar(10),
    "UDValoracion" double precision DEFAULT 1,
    "Cantidad" double precision DEFAULT 0,
    "Precio" double precision DEFAULT 0,
    "Dto1" double precision DEFAULT 0,
    "Dto2" double precision DEFAULT 0,
    "Dto3" double precision DEFAULT 0,
    "FechaInicioContrato" timestamp,
    "FechaFinContrato" timestamp,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The last purchase price of an article (what the offer's article rule shows), the principal
-- warehouse of a management centre (the warehouse a request of that centre takes), and the request
-- line an order line comes from (the orders a request ended in).
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "PrecioUltimaCompraA" double precision DEFAULT 0;
ALTER TABLE "tbMaestroAlmacen" ADD COLUMN IF NOT EXISTS "Principal" boolean DEFAULT false;
ALTER TABLE "tbPedidoCompraLinea" ADD COLUMN IF NOT EXISTS "IDLineaSolicitud" integer;

-- The purchase characteristics of an article (OfertaCabecera.CambioArticulo).
CREATE OR REPLACE VIEW "vNegCaractArticulo" AS
    SELECT a."IDArticulo", a."DescArticulo", a."IDUDInterna", a."IDUDCompra", a."Compra", a."Activo",
           a."PrecioUltimaCompraA"
      FROM "tbMaestroArticulo" a;

-- An article's suppliers with their names and references (OfertaLinea.CambioProveedor).
CREATE OR REPLACE VIEW "vRefArticuloProveedor" AS
    SELECT ap."IDArticulo", ap."IDProveedor", p."DescProveedor", ap."RefProveedor", ap."IDUDCompra"
      FROM "tbArticuloProveedor" ap JOIN "tbMaestroProveedor" p ON p."IDProveedor" = ap."IDProveedor";

-- The supplier lines of the offers with their header (OfertaCabecera.GetLineaOfertaAdjudicada).
CREATE OR REPLACE VIEW "vctlConsOfertasCompraOfertasCompra" AS
    SELECT c."IDOferta", l."IDLineaOferta", c."DescOferta", c."FechaOferta", c."Estado", c."IDArticulo",
           c."QOferta", c."IDUDCompra" AS "IDUDCompraOferta", c."FechaEntrega", c."IDLineaSolicitud", c."IDPedido",
           l."IDProveedor", l."DescProveedor", l."IDUDCompra", l."QCompra", l."Factor", l."PrecioOfertado",
           l."Dto1", l."Dto2", l."Dto3", l."Importe", l."Enviado", l."Confirmado", l."Adjudicado", l."FechaConf",
           l."FechaEntr", l."SuNumOferta", l."IDFormaPago", l."IDCondicionPago", l."IDDiaPago", l."IDFormaEnvio",
           l."IDCondicionEnvio"
      FROM "tbOfertaCabecera" c JOIN "tbOfertaLinea" l ON l."IDOferta" = c."IDOferta";

-- The orders and the offers a request ended in (SolicitudCompraCabecera.ObtenerPedidosGenerados,
-- ObtenerOfertasGeneradas).
CREATE OR REPLACE VIEW "vfrmSolicitudCompraPedidosGenerados" AS
    SELECT DISTINCT s."IDSolicitud", p."IDPedido", p."NPedido", p."FechaPedido"
      FROM "tbSolicitudCompraLinea" s
      JOIN "tbPedidoCompraLinea" pl ON pl."IDLineaSolicitud" = s."IDLineaSolicitud"
      JOIN "tbPedidoCompraCabecera" p ON p."IDPedido" = pl."IDPedido";

CREATE OR REPLACE VIEW "vfrmSolicitudCompraOfertasGeneradas" AS
    SELECT DISTINCT s."IDSolicitud", o."IDOferta", o."FechaOferta"
      FROM "tbSolicitudCompraLinea" s
      JOIN "tbOfertaCabecera" o ON o."IDLineaSolicitud" = s."IDLineaSolicitud";
