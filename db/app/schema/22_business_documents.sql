-- The sales and purchase documents of the business foundation (077 Negocio: DocumentCabLin and the
-- Documento* classes, ProcesoAlbaranVenta, ProcesoAlbaranVentaPedidos, ProcesoCopiaInformacionAdicional):
-- orders, sales delivery notes and invoices, their lines and the children of the lines, with the
-- columns the document processes use. Same conventions as 10_maestros.sql. Keys of headers and lines
-- are autonumeric values (AdminData.GetAutoNumeric).

-- Article columns read by the delivery note rules (kits, weights).
ALTER TABLE "tbMaestroArticulo"
    ADD COLUMN "Kit" boolean DEFAULT false,
    ADD COLUMN "PesoNeto" double precision DEFAULT 0,
    ADD COLUMN "PesoBruto" double precision DEFAULT 0;

-- VAT types (entity TipoIva): Factor is the percentage.
CREATE TABLE "tbMaestroTipoIva" (
    "IDTipoIva" varchar(10) NOT NULL PRIMARY KEY,
    "DescTipoIva" varchar(100),
    "Factor" double precision DEFAULT 0,
    "IVARE" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The parts of an article (entity ArticuloEstructura): Cantidad of IDComponente per unit of IDArticulo.
CREATE TABLE "tbArticuloEstructura" (
    "IDArticulo" varchar(25) NOT NULL,
    "IDComponente" varchar(25) NOT NULL,
    "Cantidad" double precision DEFAULT 1,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDArticulo", "IDComponente")
);

-- Sales orders (PedidoVentaCabecera, PedidoVentaLinea): the header holds what a delivery note must
-- share to take its lines (ProcesoAlbaranVentaPedidos.AgruparPedidos); AgrupAlbaran is
-- enummcAgrupAlbaran (0 by customer, 1 by order); line Estado is enumpvlEstado.
CREATE TABLE "tbPedidoVentaCabecera" (
    "IDPedido" integer NOT NULL PRIMARY KEY,
    "NPedido" varchar(25),
    "IDContador" varchar(10),
    "FechaPedido" timestamp,
    "IDCliente" varchar(25),
    "IDMoneda" varchar(10),
    "CambioA" double precision DEFAULT 1,
    "CambioB" double precision DEFAULT 1,
    "IDFormaPago" varchar(10),
    "IDCondicionPago" varchar(10),
    "IDFormaEnvio" varchar(10),
    "IDCondicionEnvio" varchar(10),
    "IDDireccion" integer,
    "IDModoTransporte" varchar(10),
    "IDBancoPropio" varchar(10),
    "EDI" boolean DEFAULT false,
    "Muelle" varchar(25),
    "PuntoDescarga" varchar(25),
    "IDClienteDistribuidor" varchar(25),
    "IDAlmacenDeposito" varchar(10),
    "IDDaa" uuid,
    "AgrupAlbaran" integer DEFAULT 0,
    "Estado" integer DEFAULT 0,
    "DtoComercial" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbPedidoVentaLinea" (
    "IDLineaPedido" integer NOT NULL PRIMARY KEY,
    "IDPedido" integer NOT NULL,
    "IDArticulo" varchar(25),
    "DescArticulo" varchar(300),
    "IDAlmacen" varchar(10),
    "IDUdMedida" varchar(10),
    "IDTipoIva" varchar(10),
    "QPedida" double precision DEFAULT 0,
    "QServida" double precision DEFAULT 0,
    "Precio" double precision DEFAULT 0,
    "PrecioA" double precision DEFAULT 0,
    "PrecioB" double precision DEFAULT 0,
    "Dto1" double precision DEFAULT 0,
    "Dto2" double precision DEFAULT 0,
    "Dto3" double precision DEFAULT 0,
    "UdValoracion" double precision DEFAULT 1,
    "Importe" double precision DEFAULT 0,
    "ImporteA" double precision DEFAULT 0,
    "ImporteB" double precision DEFAULT 0,
    "Estado" integer DEFAULT 0,
    "FechaEntrega" timestamp,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Analytic splits of order, delivery note and invoice lines: the line, the cost centre, its
-- percentage and amount. They hang from the line alone, so a split copied to another document only
-- needs its line changed (ProcesoCopiaInformacionAdicional.CopiarAnalitica).
CREATE TABLE "tbPedidoVentaAnalitica" (
    "IDLineaPedido" integer NOT NULL,
    "IDCentroCoste" varchar(25) NOT NULL,
    "Porcentaje" double precision DEFAULT 0,
    "Importe" double precision DEFAULT 0,
    "ImporteA" double precision DEFAULT 0,
    "ImporteB" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDLineaPedido", "IDCentroCoste")
);

-- Representatives of sales order and delivery note lines and their commission.
CREATE TABLE "tbPedidoVentaRepresentante" (
    "IDLineaPedido" integer NOT NULL,
    "IDRepresentante" varchar(10) NOT NULL,
    "Porcentaje" double precision DEFAULT 0,
    "Comision" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDLineaPedido", "IDRepresentante")
);

-- Purchase orders (PedidoCompraCabecera, PedidoCompraLinea, PedidoCompraAnalitica).
CREATE TABLE "tbPedidoCompraCabecera" (
    "IDPedido" integer NOT NULL PRIMARY KEY,
    "NPedido" varchar(25),
    "IDContador" varchar(10),
    "FechaPedido" timestamp,
    "IDProveedor" varchar(25),
    "IDMoneda" varchar(10),
    "CambioA" double precision DEFAULT 1,
    "CambioB" double precision DEFAULT 1,
    "Estado" integer DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbPedidoCompraLinea" (
    "IDLineaPedido" integer NOT NULL PRIMARY KEY,
    "IDPedido" integer NOT NULL,
    "IDArticulo" varchar(25),
    "DescArticulo" varchar(300),
    "IDAlmacen" varchar(10),
    "IDUdMedida" varchar(10),
    "QPedida" double precision DEFAULT 0,
    "QServida" double precision DEFAULT 0,
    "Precio" double precision DEFAULT 0,
    "Dto1" double precision DEFAULT 0,
    "Dto2" double precision DEFAULT 0,
    "Dto3" double precision DEFAULT 0,
    "UdValoracion" double precision DEFAULT 1,
    "Importe" double precision DEFAULT 0,
    "ImporteA" double precision DEFAULT 0,
    "ImporteB" double precision DEFAULT 0,
    "Estado" integer DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbPedidoCompraAnalitica" (
    "IDLineaPedido" integer NOT NULL,
    "IDCentroCoste" varchar(25) NOT NULL,
    "Porcentaje" double precision DEFAULT 0,
    "Importe" double precision DEFAULT 0,
    "ImporteA" double precision DEFAULT 0,
    "ImporteB" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDLineaPedido", "IDCentroCoste")
);

-- Sales delivery notes (AlbaranVentaCabecera): the grouping fields of the orders it takes, its type,
-- Estado (enumavcEstadoFactura), amounts (and in A and B) and weights. Lines (AlbaranVentaLinea):
-- TipoLineaAlbaran (enumavlTipoLineaAlbaran; components point at their kit or phantom line by
-- IDLineaPadre), EstadoFactura (enumavlEstadoFactura), EstadoStock (enumavlEstadoStock).
CREATE TABLE "tbAlbaranVentaCabecera" (
    "IDAlbaran" integer NOT NULL PRIMARY KEY,
    "NAlbaran" varchar(25),
    "IDContador" varchar(10),
    "IDTipoAlbaran" varchar(10),
    "Sistema" boolean DEFAULT false,
    "FechaAlbaran" timestamp,
    "IDCliente" varchar(25),
    "IDMoneda" varchar(10),
    "CambioA" double precision DEFAULT 1,
    "CambioB" double precision DEFAULT 1,
    "IDFormaEnvio" varchar(10),
    "IDCondicionEnvio" varchar(10),
    "IDDireccion" integer,
    "IDModoTransporte" varchar(10),
    "IDBancoPropio" varchar(10),
    "EDI" boolean DEFAULT false,
    "Muelle" varchar(25),
    "PuntoDescarga" varchar(25),
    "IDClienteDistribuidor" varchar(25),
    "IDAlmacenDeposito" varchar(10),
    "IDDaa" uuid,
    "IDPedido" integer,
    "Estado" integer DEFAULT 0,
    "DtoComercial" double precision DEFAULT 0,
    "ImpLineas" double precision DEFAULT 0,
    "ImpLineasA" double precision DEFAULT 0,
    "ImpLineasB" double precision DEFAULT 0,
    "ImpDto" double precision DEFAULT 0,
    "ImpDtoA" double precision DEFAULT 0,
    "ImpDtoB" double precision DEFAULT 0,
    "BaseImponible" double precision DEFAULT 0,
    "BaseImponibleA" double precision DEFAULT 0,
    "BaseImponibleB" double precision DEFAULT 0,
    "ImpIva" double precision DEFAULT 0,
    "ImpIvaA" double precision DEFAULT 0,
    "ImpIvaB" double precision DEFAULT 0,
    "ImpTotal" double precision DEFAULT 0,
    "ImpTotalA" double precision DEFAULT 0,
    "ImpTotalB" double precision DEFAULT 0,
    "PesoNeto" double precision DEFAULT 0,
    "PesoBruto" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbAlbaranVentaLinea" (
    "IDLineaAlbaran" integer NOT NULL PRIMARY KEY,
    "IDAlbaran" integer NOT NULL,
    "IDPedido" integer,
    "IDLineaPedido" integer,
    "IDLineaPadre" integer,
    "IDArticulo" varchar(25),
    "DescArticulo" varchar(300),
    "IDAlmacen" varchar(10),
    "IDUdMedida" varchar(10),
    "IDTipoIva" varchar(10),
    "QServida" double precision DEFAULT 0,
    "Precio" double precision DEFAULT 0,
    "PrecioA" double precision DEFAULT 0,
    "PrecioB" double precision DEFAULT 0,
    "Dto1" double precision DEFAULT 0,
    "Dto2" double precision DEFAULT 0,
    "Dto3" double precision DEFAULT 0,
    "UdValoracion" double precision DEFAULT 1,
    "Importe" double precision DEFAULT 0,
    "ImporteA" double precision DEFAULT 0,
    "ImporteB" double precision DEFAULT 0,
    "TipoLineaAlbaran" integer DEFAULT 0,
    "EstadoFactura" integer DEFAULT 0,
    "EstadoStock" integer DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbAlbaranVentaAnalitica" (
    "IDLineaAlbaran" integer NOT NULL,
    "IDCentroCoste" varchar(25) NOT NULL,
    "Porcentaje" double precision DEFAULT 0,
    "Importe" double precision DEFAULT 0,
    "ImporteA" double precision DEFAULT 0,
    "ImporteB" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDLineaAlbaran", "IDCentroCoste")
);

CREATE TABLE "tbAlbaranVentaRepresentante" (
    "IDLineaAlbaran" integer NOT NULL,
    "IDRepresentante" varchar(10) NOT NULL,
    "Porcentaje" double precision DEFAULT 0,
    "Comision" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDLineaAlbaran", "IDRepresentante")
);

-- Lots a delivery note line takes its quantity from.
CREATE TABLE "tbAlbaranVentaLote" (
    "IDLineaLote" integer NOT NULL PRIMARY KEY,
    "IDLineaAlbaran" integer NOT NULL,
    "Lote" varchar(25),
    "Ubicacion" varchar(25),
    "Cantidad" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Sales invoices (FacturaVentaCabecera, FacturaVentaLinea, FacturaVentaAnalitica), the
-- representatives of their lines (one row per MarcaRepresentante, with the state of its commission
-- and its settlement) and their taxes (FacturaVentaImpuesto).
CREATE TABLE "tbFacturaVentaCabecera" (
    "IDFactura" integer NOT NULL PRIMARY KEY,
    "NFactura" varchar(25),
    "IDContador" varchar(10),
    "FechaFactura" timestamp,
    "IDCliente" varchar(25),
    "IDMoneda" varchar(10),
    "CambioA" double precision DEFAULT 1,
    "CambioB" double precision DEFAULT 1,
    "Estado" integer DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbFacturaVentaLinea" (
    "IDLineaFactura" integer NOT NULL PRIMARY KEY,
    "IDFactura" integer NOT NULL,
    "IDArticulo" varchar(25),
    "DescArticulo" varchar(300),
    "Cantidad" double precision DEFAULT 0,
    "Precio" double precision DEFAULT 0,
    "Importe" double precision DEFAULT 0,
    "ImporteA" double precision DEFAULT 0,
    "ImporteB" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbFacturaVentaAnalitica" (
    "IDLineaFactura" integer NOT NULL,
    "IDCentroCoste" varchar(25) NOT NULL,
    "Porcentaje" double precision DEFAULT 0,
    "Importe" double precision DEFAULT 0,
    "ImporteA" double precision DEFAULT 0,
    "ImporteB" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDLineaFactura", "IDCentroCoste")
);

CREATE TABLE "tbFacturaVentaRepresentante" (
    "MarcaRepresentante" integer NOT NULL PRIMARY KEY,
    "IDLineaFactura" integer NOT NULL,
    "IDRepresentante" varchar(10),
    "Porcentaje" double precision DEFAULT 0,
    "Comision" double precision DEFAULT 0,
    "EstadoComision" integer DEFAULT 0,
    "IDLiquidacion" integer,
    "ImporteLiquidado" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbFacturaVentaImpuesto" (
    "IDLineaImpuesto" integer NOT NULL PRIMARY KEY,
    "IDFactura" integer NOT NULL,
    "IDLineaFactura" integer,
    "IDImpuesto" varchar(10),
    "Importe" double precision DEFAULT 0,
    "ImporteA" double precision DEFAULT 0,
    "ImporteB" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Purchase invoices (FacturaCompraCabecera, FacturaCompraLinea, FacturaCompraAnalitica,
-- FacturaCompraImpuesto).
CREATE TABLE "tbFacturaCompraCabecera" (
    "IDFactura" integer NOT NULL PRIMARY KEY,
    "NFactura" varchar(25),
    "IDContador" varchar(10),
    "FechaFactura" timestamp,
    "IDProveedor" varchar(25),
    "IDMoneda" varchar(10),
    "CambioA" double precision DEFAULT 1,
    "CambioB" double precision DEFAULT 1,
    "Estado" integer DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbFacturaCompraLinea" (
    "IDLineaFactura" integer NOT NULL PRIMARY KEY,
    "IDFactura" integer NOT NULL,
    "IDArticulo" varchar(25),
    "DescArticulo" varchar(300),
    "Cantidad" double precision DEFAULT 0,
    "Precio" double precision DEFAULT 0,
    "Importe" double precision DEFAULT 0,
    "ImporteA" double precision DEFAULT 0,
    "ImporteB" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbFacturaCompraAnalitica" (
    "IDLineaFactura" integer NOT NULL,
    "IDCentroCoste" varchar(25) NOT NULL,
    "Porcentaje" double precision DEFAULT 0,
    "Importe" double precision DEFAULT 0,
    "ImporteA" double precision DEFAULT 0,
    "ImporteB" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDLineaFactura", "IDCentroCoste")
);

CREATE TABLE "tbFacturaCompraImpuesto" (
    "IDLineaImpuesto" integer NOT NULL PRIMARY KEY,
    "IDFactura" integer NOT NULL,
    "IDLineaFactura" integer,
    "IDImpuesto" varchar(10),
    "Importe" double precision DEFAULT 0,
    "ImporteA" double precision DEFAULT 0,
    "ImporteB" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
