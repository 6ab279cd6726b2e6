-- 196 Comercial: commercial offers (quotes): header, concept lines, detail lines (article, tariff,
-- type/family discount or cost budget lines) with their quantity scales, documents, states and
-- types, and the masters of concepts; the views the offer's processes read (its article lines, its
-- concepts, the orders, delivery notes and invoices that came from it, for its follow-up and
-- profitability). An accepted offer updates its customer's article prices (with scales), tariffs
-- and family discounts (077 ArticuloCliente, ArticuloClienteLinea, ClienteTarifa,
-- ClienteDescuentoFamilia), which the sale price search (ProcesoComercial.TarifaComercial) reads
-- with the tariffs. Line states: EstadoCliente enumocdEstadoCliente (0 pending, 1 updated),
-- EstadoCompra/EstadoVenta enumocdEstadoCompraVenta (0 not managed, 1 launched, 2 completed).

CREATE TABLE "tbOfertaComercialEstado" (
    "IDEstado" integer NOT NULL PRIMARY KEY,
    "DescEstado" varchar(100),
    "ModificarOferta" boolean DEFAULT true,
    "LanzarAccion" boolean DEFAULT false,
    "Sistema" boolean DEFAULT false,
    "IDEstadoVenta" varchar(10),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbOfertaComercialTipo" (
    "IDTipoOfertaComercial" varchar(10) NOT NULL PRIMARY KEY,
    "DescTipoOferta" varchar(100),
    "ActualizarCliente" boolean DEFAULT false,
    "LanzarCompra" boolean DEFAULT false,
    "LanzarVenta" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbOfertaComercialConcepto" (
    "IDConceptoOferta" varchar(25) NOT NULL PRIMARY KEY,
    "DescConceptoOferta" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbOfertaComercialCabecera" (
    "IDOfertaComercial" integer NOT NULL PRIMARY KEY,
    "NumOferta" varchar(25),
    "RevOferta" integer DEFAULT 0,
    "IDContador" varchar(10),
    "DescOfertaComercial" varchar(300),
    "IDTipoOferta" varchar(10),
    "IDEstadoOferta" integer DEFAULT 0,
    "FechaOferta" timestamp,
    "FechaEstado" timestamp,
    "FechaInicioOferta" timestamp,
    "FechaFinOferta" timestamp,
    "IDCliente" varchar(25),
    "IDEmpresa" varchar(25),
    "IDDireccionCliente" integer,
    "IDDireccionEmpresa" integer,
    "IDCentroGestion" varchar(10),
    "IDUsuario" uuid,
    "IDMoneda" varchar(10),
    "CambioA" double precision DEFAULT 1,
    "CambioB" double precision DEFAULT 1,
    "IDFormaPago" varchar(10),
    "IDCondicionPago" varchar(10),
    "IDFormaEnvio" varchar(10),
    "IDCondicionEnvio" varchar(10),
    "IDModoTransporte" varchar(10),
    "IDTipoIva" varchar(10),
    "IDObra" integer,
    "ImpOfertaVenta" double precision DEFAULT 0,
    "ImpOfertaVentaA" double precision DEFAULT 0,
    "ImpOfertaVentaB" double precision DEFAULT 0,
    "ImpCosteOferta" double precision DEFAULT 0,
    "ImpCosteOfertaA" double precision DEFAULT 0,
    "ImpCosteOfertaB" double precision DEFAULT 0,
    "MargenOfertaTrabajo" double precision DEFAULT 0,
    "Observaciones" text,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Concept lines of an offer (OfertaComercialLinea); Acumular: its amounts are the sum of its details.
CREATE TABLE "tbOfertaComercialLinea" (
    "IDLineaOfertaComercial" integer NOT NULL PRIMARY KEY,
    "IDOfertaComercial" integer NOT NULL,
    "IDConcepto" varchar(25),
    "DescConcepto" varchar(300),
    "Orden" integer DEFAULT 0,
    "Acumular" boolean DEFAULT false,
    "ImpOfertaVenta" double precision DEFAULT 0,
    "ImpOfertaVentaA" double precision DEFAULT 0,
    "ImpOfertaVentaB" double precision DEFAULT 0,
    "ImpCosteOferta" double precision DEFAULT 0,
    "ImpCosteOfertaA" double precision DEFAULT 0,
    "ImpCosteOfertaB" double precision DEFAULT 0,
    "MargenOfertaTrabajo" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbOfertaComercialDetalle" (
    "IDLineaOfertaDetalle" integer NOT NULL PRIMARY KEY,
    "IDOfertaComercial" integer NOT NULL,
    "NumOferta" varchar(25),
    "IDLineaOfertaComercial" integer,
    "IDConcepto" varchar(25),
    "IDTipo" varchar(10),
    "IDFamilia" varchar(10),
    "IDTarifa" varchar(10),
    "OrdenTarifa" integer,
    "IDPresupuesto" integer,
    "NPresupuesto" varchar(25),
    "IDArticulo" varchar(25),
    "DescDetalle" varchar(300),
    "RefCliente" varchar(50),
    "DescRefCliente" varchar(300),
    "Revision" varchar(25),
    "Configurable" boolean DEFAULT false,
    "IDEvaluador" integer,
    "IDUDVenta" varchar(10),
    "UDValoracion" double precision DEFAULT 1,
    "QEstimadaConsumo" double precision DEFAULT 0,
    "Precio" double precision DEFAULT 0,
    "PrecioA" double precision DEFAULT 0,
    "PrecioB" double precision DEFAULT 0,
    "CosteUnitario" double precision DEFAULT 0,
    "CosteUnitarioA" double precision DEFAULT 0,
    "CosteUnitarioB" double precision DEFAULT 0,
    "CosteProveedor" double precision DEFAULT 0,
    "CosteUdInterna" double precision DEFAULT 0,
    "IDProveedor" varchar(25),
    "IDMonedaProveedor" varchar(10),
    "Dto1" double precision DEFAULT 0,
    "Dto2" double precision DEFAULT 0,
    "Dto3" double precision DEFAULT 0,
    "Dto" double precision DEFAULT 0,
    "DtoComp1" double precision DEFAULT 0,
    "DtoComp2" double precision DEFAULT 0,
    "DtoComp3" double precision DEFAULT 0,
    "ImpOfertaVenta" double precision DEFAULT 0,
    "ImpOfertaVentaA" double precision DEFAULT 0,
    "ImpOfertaVentaB" double precision DEFAULT 0,
    "ImpCosteOferta" double precision DEFAULT 0,
    "ImpCosteOfertaA" double precision DEFAULT 0,
    "ImpCosteOfertaB" double precision DEFAULT 0,
    "MargenOfertaTrabajo" double precision DEFAULT 0,
    "IDTipoIva" varchar(10),
    "ActualizarCliente" boolean DEFAULT false,
    "LanzarCompra" boolean DEFAULT false,
    "LanzarVenta" boolean DEFAULT false,
    "EstadoCliente" integer DEFAULT 0,
    "EstadoCompra" integer DEFAULT 0,
    "EstadoVenta" integer DEFAULT 0,
    "IDEstadoLineaOferta" integer,
    "FechaEntrega" timestamp,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- Quantity scales of a detail line: from QDesde units, its price, margin, cost and discounts.
CREATE TABLE "tbOfertaComercialDetallePrecio" (
    "IDLineaOfertaDetallePrecio" integer NOT NULL PRIMARY KEY,
    "IDLineaOfertaDetalle" integer NOT NULL,
    "QDesde" double precision DEFAULT 0,
    "Precio" double precision DEFAULT 0,
    "PrecioA" double precision DEFAULT 0,
    "PrecioB" double precision DEFAULT 0,
    "MargenOfertaTrabajo" double precision DEFAULT 0,
    "CosteUnitario" double precision DEFAULT 0,
    "CosteUnitarioA" double precision DEFAULT 0,
    "CosteUnitarioB" double precision DEFAULT 0,
    "Dto1" double precision DEFAULT 0,
    "Dto2" double precision DEFAULT 0,
    "Dto3" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbOfertaComercialDocumento" (
    "IDOfertaComercialDoc" integer NOT NULL PRIMARY KEY,
    "IDOfertaComercial" integer NOT NULL,
    "CodigoDocumento" varchar(50),
    "DescDocumento" varchar(300),
    "Fichero" varchar(500),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- What a customer is sold at (077): its prices per article with quantity scales, its tariffs in
-- order and its discounts per article type and family, and the article descriptions per language.
ALTER TABLE "tbArticuloCliente" ADD COLUMN IF NOT EXISTS "Precio" double precision DEFAULT 0;
ALTER TABLE "tbArticuloCliente" ADD COLUMN IF NOT EXISTS "PVP" double precision DEFAULT 0;
ALTER TABLE "tbArticuloCliente" ADD COLUMN IF NOT EXISTS "UdValoracion" double precision DEFAULT 1;
ALTER TABLE "tbArticuloCliente" ADD COLUMN IF NOT EXISTS "IDUDVenta" varchar(10);
ALTER TABLE "tbArticuloCliente" ADD COLUMN IF NOT EXISTS "Dto1" double precision DEFAULT 0;
ALTER TABLE "tbArticuloCliente" ADD COLUMN IF NOT EXISTS "Dto2" double precision DEFAULT 0;
ALTER TABLE "tbArticuloCliente" ADD COLUMN IF NOT EXISTS "Dto3" double precision DEFAULT 0;
ALTER TABLE "tbArticuloCliente" ADD COLUMN IF NOT EXISTS "Revision" varchar(25);
ALTER TABLE "tbArticuloCliente" ADD COLUMN IF NOT EXISTS "IDLineaOfertaDetalle" integer;

CREATE TABLE IF NOT EXISTS "tbArticuloClienteLinea" (
    "IDArticulo" varchar(25) NOT NULL,
    "IDCliente" varchar(25) NOT NULL,
    "QDesde" double precision NOT NULL,
    "Precio" double precision DEFAULT 0,
    "PVP" double precision DEFAULT 0,
    "Dto1" double precision DEFAULT 0,
    "Dto2" double precision DEFAULT 0,
    "Dto3" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDArticulo", "IDCliente", "QDesde")
);

CREATE TABLE IF NOT EXISTS "tbClienteTarifa" (
    "IDCliente" varchar(25) NOT NULL,
    "IDTarifa" varchar(10) NOT NULL,
    "Orden" integer DEFAULT 0,
    "IDLineaOfertaDetalle" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDCliente", "IDTarifa")
);

CREATE TABLE IF NOT EXISTS "tbClienteDescuentoFamilia" (
    "IDClienteFamilia" integer NOT NULL PRIMARY KEY,
    "IDCliente" varchar(25) NOT NULL,
    "IDTipo" varchar(10),
    "IDFamilia" varchar(10),
    "Dto1" double precision DEFAULT 0,
    "Dto2" double precision DEFAULT 0,
    "Dto3" double precision DEFAULT 0,
    "IDLineaOfertaDetalle" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbArticuloIdioma" (
    "IDArticulo" varchar(25) NOT NULL,
    "IDIdioma" varchar(10) NOT NULL,
    "DescArticuloIdioma" varchar(300),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDArticulo", "IDIdioma")
);

-- Sales tariffs: the tariff (its currency and the period it is in force) and its articles' prices
-- with quantity scales.
CREATE TABLE IF NOT EXISTS "tbMaestroTarifa" (
    "IDTarifa" varchar(10) NOT NULL PRIMARY KEY,
    "DescTarifa" varchar(100),
    "IDMoneda" varchar(10),
    "FechaDesde" timestamp,
    "FechaHasta" timestamp,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbTarifaArticulo" (
    "IDTarifa" varchar(10) NOT NULL,
    "IDArticulo" varchar(25) NOT NULL,
    "Precio" double precision DEFAULT 0,
    "UDValoracion" double precision DEFAULT 1,
    "Dto1" double precision DEFAULT 0,
    "Dto2" double precision DEFAULT 0,
    "Dto3" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDTarifa", "IDArticulo")
);

CREATE TABLE IF NOT EXISTS "tbTarifaArticuloLinea" (
    "IDTarifa" varchar(10) NOT NULL,
    "IDArticulo" varchar(25) NOT NULL,
    "QDesde" double precision NOT NULL,
    "Precio" double precision DEFAULT 0,
    "Dto1" double precision DEFAULT 0,
    "Dto2" double precision DEFAULT 0,
    "Dto3" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDTarifa", "IDArticulo", "QDesde")
);

-- A customer's own VAT type, language and transport mode (077 ClienteInfo, ProcesoComercial.GetIva).
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "IDTipoIva" varchar(10);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "IDIdioma" varchar(10);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "IDModoTransporte" varchar(10);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "IDEmpresa" varchar(25);

-- Standard cost budgets of an article (077 PresupuestoCosteEstandar) with their operations and
-- miscellaneous costs, from which an offer line may be priced.
CREATE TABLE IF NOT EXISTS "tbPresupuestoCosteEstandar" (
    "IDPresupuesto" integer NOT NULL PRIMARY KEY,
    "NPresupuesto" varchar(25),
    "IDContador" varchar(10),
    "Fecha" timestamp,
    "FechaValidez" timestamp,
    "IDArticulo" varchar(25),
    "IDArticuloPresupuesto" varchar(25),
    "DescArticulo" varchar(300),
    "IDCliente" varchar(25),
    "Estado" integer DEFAULT 0,
    "LoteMinimo" double precision DEFAULT 0,
    "ConsumoAnual" double precision DEFAULT 0,
    "CosteMatStdA" double precision DEFAULT 0,
    "CosteOpeStdA" double precision DEFAULT 0,
    "CosteExtStdA" double precision DEFAULT 0,
    "CosteVarStdA" double precision DEFAULT 0,
    "CosteStdA" double precision DEFAULT 0,
    "PorcentajeMat" double precision DEFAULT 0,
    "PorcentajeOpe" double precision DEFAULT 0,
    "PorcentajeExt" double precision DEFAULT 0,
    "PorcentajeVar" double precision DEFAULT 0,
    "PorcentajeBeneficio" double precision DEFAULT 0,
    "PVPA" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbPresupuestoCosteOperacion" (
    "IDLineaOperacion" integer NOT NULL PRIMARY KEY,
    "IDPresupuesto" integer NOT NULL,
    "Secuencia" integer DEFAULT 0,
    "TipoOperacion" integer DEFAULT 0,
    "IDOperacion" varchar(25),
    "DescOperacion" varchar(300),
    "IDCentro" varchar(25),
    "FactorHombre" double precision DEFAULT 1,
    "TiempoPrep" double precision DEFAULT 0,
    "UdTiempoPrep" integer DEFAULT 0,
    "TiempoEjecUnit" double precision DEFAULT 0,
    "UdTiempoEjec" integer DEFAULT 0,
    "FactorProduccion" double precision DEFAULT 1,
    "TasaEjecucionA" double precision DEFAULT 0,
    "CosteOperacionA" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbPresupuestoCosteVarios" (
    "IDLineaVarios" integer NOT NULL PRIMARY KEY,
    "IDPresupuesto" integer NOT NULL,
    "IDVarios" varchar(25),
    "DescVarios" varchar(300),
    "Valor" double precision DEFAULT 0,
    "CosteVariosA" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The stock movement history (077 ProcesoStocks.PrecioMovimiento reads the last price): the
-- article, warehouse, date, type (enumTipoMovimiento), quantity (above 0 in, below 0 out) and prices.
CREATE TABLE IF NOT EXISTS "tbHistoricoMovimiento" (
    "IDLineaMovimiento" integer NOT NULL PRIMARY KEY,
    "IDMovimiento" integer,
    "IDArticulo" varchar(25),
    "IDAlmacen" varchar(10),
    "FechaDocumento" timestamp,
    "IDTipoMovimiento" integer,
    "Cantidad" double precision DEFAULT 0,
    "PrecioA" double precision DEFAULT 0,
    "PrecioB" double precision DEFAULT 0,
    "Documento" varchar(50),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The offer line a document line came from, and the unit cost (A) of what it sold, on the lines of
-- the orders, delivery notes and invoices (the offer's follow-up and real profitability).
ALTER TABLE "tbPedidoVentaLinea" ADD COLUMN IF NOT EXISTS "IDLineaOfertaDetalle" integer;
ALTER TABLE "tbPedidoVentaLinea" ADD COLUMN IF NOT EXISTS "PrecioCosteA" double precision DEFAULT 0;
ALTER TABLE "tbAlbaranVentaLinea" ADD COLUMN IF NOT EXISTS "IDLineaOfertaDetalle" integer;
ALTER TABLE "tbAlbaranVentaLinea" ADD COLUMN IF NOT EXISTS "PrecioCosteA" double precision DEFAULT 0;
ALTER TABLE "tbFacturaVentaLinea" ADD COLUMN IF NOT EXISTS "IDLineaOfertaDetalle" integer;
ALTER TABLE "tbFacturaVentaLinea" ADD COLUMN IF NOT EXISTS "PrecioCosteA" double precision DEFAULT 0;
ALTER TABLE "tbPedidoCompraLinea" ADD COLUMN IF NOT EXISTS "IDLineaOfertaDetalle" integer;
-- Purchase delivery notes (077 AlbaranCompraCabecera, AlbaranCompraLinea), where no other part
-- declares them yet: what an offer's purchases received.
CREATE TABLE IF NOT EXISTS "tbAlbaranCompraCabecera" (
    "IDAlbaran" integer NOT NULL PRIMARY KEY,
    "NAlbaran" varchar(25),
    "IDContador" varchar(10),
    "FechaAlbaran" timestamp,
    "IDProveedor" varchar(25),
    "IDMoneda" varchar(10),
    "CambioA" double precision DEFAULT 1,
    "CambioB" double precision DEFAULT 1,
    "Estado" integer DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbAlbaranCompraLinea" (
    "IDLineaAlbaran" integer NOT NULL PRIMARY KEY,
    "IDAlbaran" integer NOT NULL,
    "IDPedido" integer,
    "IDLineaPedido" integer,
    "IDArticulo" varchar(25),
    "DescArticulo" varchar(300),
    "IDAlmacen" varchar(10),
    "IDUdMedida" varchar(10),
    "QServida" double precision DEFAULT 0,
    "Precio" double precision DEFAULT 0,
    "Dto1" double precision DEFAULT 0,
    "Dto2" double precision DEFAULT 0,
    "Dto3" double precision DEFAULT 0,
    "UdValoracion" double precision DEFAULT 1,
    "Importe" double precision DEFAULT 0,
    "ImporteA" double precision DEFAULT 0,
    "ImporteB" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
ALTER TABLE "tbAlbaranCompraLinea" ADD COLUMN IF NOT EXISTS "IDLineaOfertaDetalle" integer;
ALTER TABLE "tbFacturaCompraLinea" ADD COLUMN IF NOT EXISTS "IDLineaOfertaDetalle" integer;

-- The article lines of the offers (OfertaComercialCabecera.GenerarObraDesdeOfertaComercial).
CREATE OR REPLACE VIEW "vFrmMntoOfertaComercialArticulo" AS
    SELECT d."IDLineaOfertaDetalle", d."IDOfertaComercial", d."IDConcepto", d."IDArticulo", d."DescDetalle",
           d."IDUDVenta", d."UDValoracion", d."QEstimadaConsumo", d."Precio", d."PrecioA", d."CosteUnitario",
           d."CosteUnitarioA", d."Dto1", d."Dto2", d."Dto3", d."Dto", d."ImpOfertaVenta", d."ImpCosteOferta",
           d."MargenOfertaTrabajo", d."IDEvaluador", d."IDProveedor", d."IDTipoIva"
      FROM "tbOfertaComercialDetalle" d
     WHERE d."IDArticulo" IS NOT NULL;

-- The concept lines of the offers (economic breakdown).
CREATE OR REPLACE VIEW "vFrmMntoOfertaComercialConcepto" AS
    SELECT l."IDLineaOfertaComercial", l."IDOfertaComercial", l."IDConcepto", l."DescConcepto", l."Orden",
           l."Acumular", l."ImpOfertaVenta", l."ImpOfertaVentaA", l."ImpCosteOferta", l."ImpCosteOfertaA",
           l."MargenOfertaTrabajo",
           -- the concept's detail lines on which actions ran (customer updated, sale or purchase
           -- completed: OfertaEnCurso's checks), which lock the line.
           (SELECT count(*) FROM "tbOfertaComercialDetalle" d
             WHERE d."IDOfertaComercial" = l."IDOfertaComercial" AND d."IDConcepto" = l."IDConcepto"
               AND (d."EstadoCliente" = 1 OR d."EstadoVenta" = 2 OR d."EstadoCompra" = 2)) AS "Acciones"
      FROM "tbOfertaComercialLinea" l;

-- The offers with their customer and state (economic breakdown query).
CREATE OR REPLACE VIEW "vFrmOfertaComercialConsulta" AS
    SELECT c."IDOfertaComercial", c."NumOferta", c."RevOferta", c."DescOfertaComercial", c."FechaOferta",
           c."IDEstadoOferta", e."DescEstado", c."IDTipoOferta", c."IDCliente", cl."DescCliente", c."IDEmpresa",
           c."IDMoneda", c."CambioA", c."CambioB", c."ImpOfertaVenta", c."ImpOfertaVentaA", c."ImpCosteOferta",
           c."ImpCosteOfertaA", c."MargenOfertaTrabajo", c."IDCentroGestion"
      FROM "tbOfertaComercialCabecera" c
      LEFT JOIN "tbOfertaComercialEstado" e ON e."IDEstado" = c."IDEstadoOferta"
      LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente";

-- The sales and purchase documents that came from an offer's lines, with the line's concept.
CREATE OR REPLACE VIEW "vNegOfertaComercialPedidoVenta" AS
    SELECT d."IDOfertaComercial", d."IDConcepto", d."IDLineaOfertaDetalle", p."IDPedido", p."NPedido",
           p."FechaPedido", l."IDLineaPedido", l."IDArticulo", l."QPedida", l."QServida", l."ImporteA",
           l."PrecioCosteA"
      FROM "tbPedidoVentaLinea" l
      JOIN "tbPedidoVentaCabecera" p ON p."IDPedido" = l."IDPedido"
      JOIN "tbOfertaComercialDetalle" d ON d."IDLineaOfertaDetalle" = l."IDLineaOfertaDetalle";

CREATE OR REPLACE VIEW "vNegOfertaComercialAlbaranVenta" AS
    SELECT d."IDOfertaComercial", d."IDConcepto", d."IDLineaOfertaDetalle", a."IDAlbaran", a."NAlbaran",
           a."FechaAlbaran", l."IDLineaAlbaran", l."IDArticulo", l."QServida", l."ImporteA", l."PrecioCosteA"
      FROM "tbAlbaranVentaLinea" l
      JOIN "tbAlbaranVentaCabecera" a ON a."IDAlbaran" = l."IDAlbaran"
      JOIN "tbOfertaComercialDetalle" d ON d."IDLineaOfertaDetalle" = l."IDLineaOfertaDetalle";

CREATE OR REPLACE VIEW "vNegOfertaComercialFacturaVenta" AS
    SELECT d."IDOfertaComercial", d."IDConcepto", d."IDLineaOfertaDetalle", f."IDFactura", f."NFactura",
           f."FechaFactura", l."IDLineaFactura", l."IDArticulo", l."Cantidad", l."ImporteA", l."PrecioCosteA"
      FROM "tbFacturaVentaLinea" l
      JOIN "tbFacturaVentaCabecera" f ON f."IDFactura" = l."IDFactura"
      JOIN "tbOfertaComercialDetalle" d ON d."IDLineaOfertaDetalle" = l."IDLineaOfertaDetalle";

CREATE OR REPLACE VIEW "vNegOfertaComercialPedidoCompra" AS
    SELECT d."IDOfertaComercial", d."IDConcepto", d."IDLineaOfertaDetalle", p."IDPedido", p."NPedido",
           p."FechaPedido", l."IDLineaPedido", l."IDArticulo", l."QPedida", l."ImporteA"
      FROM "tbPedidoCompraLinea" l
      JOIN "tbPedidoCompraCabecera" p ON p."IDPedido" = l."IDPedido"
      JOIN "tbOfertaComercialDetalle" d ON d."IDLineaOfertaDetalle" = l."IDLineaOfertaDetalle";

CREATE OR REPLACE VIEW "vNegOfertaComercialAlbaranCompra" AS
    SELECT d."IDOfertaComercial", d."IDConcepto", d."IDLineaOfertaDetalle", a."IDAlbaran", a."NAlbaran",
           a."FechaAlbaran", l."IDLineaAlbaran", l."IDArticulo", l."QServida", l."ImporteA"
      FROM "tbAlbaranCompraLinea" l
      JOIN "tbAlbaranCompraCabecera" a ON a."IDAlbaran" = l."IDAlbaran"
      JOIN "tbOfertaComercialDetalle" d ON d."IDLineaOfertaDetalle" = l."IDLineaOfertaDetalle";

CREATE OR REPLACE VIEW "vNegOfertaComercialFacturaCompra" AS
    SELECT d."IDOfertaComercial", d."IDConcepto", d."IDLineaOfertaDetalle", f."IDFactura", f."NFactura",
           f."FechaFactura", l."IDLineaFactura", l."IDArticulo", l."Cantidad", l."ImporteA"
      FROM "tbFacturaCompraLinea" l
      JOIN "tbFacturaCompraCabecera" f ON f."IDFactura" = l."IDFactura"
      JOIN "tbOfertaComercialDetalle" d ON d."IDLineaOfertaDetalle" = l."IDLineaOfertaDetalle";

-- The follow-up of an offer's sales (orders with what was served) and purchases.
CREATE OR REPLACE VIEW "vNegOfertaComercialSeguimientoVenta" AS
    SELECT d."IDOfertaComercial", d."IDLineaOfertaDetalle", d."IDArticulo", d."DescDetalle",
           p."IDPedido", p."NPedido", p."FechaPedido", p."IDCliente", l."IDLineaPedido", l."QPedida", l."QServida",
           l."Precio", l."Importe", l."ImporteA", l."Estado"
      FROM "tbPedidoVentaLinea" l
      JOIN "tbPedidoVentaCabecera" p ON p."IDPedido" = l."IDPedido"
      JOIN "tbOfertaComercialDetalle" d ON d."IDLineaOfertaDetalle" = l."IDLineaOfertaDetalle";

CREATE OR REPLACE VIEW "vNegOfertaComercialSeguimientoCompra" AS
    SELECT d."IDOfertaComercial", d."IDLineaOfertaDetalle", d."IDArticulo", d."DescDetalle",
           p."IDPedido", p."NPedido", p."FechaPedido", p."IDProveedor", l."IDLineaPedido", l."QPedida", l."QServida",
           l."Precio", l."Importe", l."ImporteA"
      FROM "tbPedidoCompraLinea" l
      JOIN "tbPedidoCompraCabecera" p ON p."IDPedido" = l."IDPedido"
      JOIN "tbOfertaComercialDetalle" d ON d."IDLineaOfertaDetalle" = l."IDLineaOfertaDetalle";
