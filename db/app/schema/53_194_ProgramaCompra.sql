-- 194 ProgramaCompra: the suppliers' purchase programmes (ProgramaCompraCabecera, ProgramaCompraLinea
-- and the history of their lines' changes, HistProgramaCompra; 077 Negocio), the open purchase order
-- a programme is called off against (ProcesoPedidoCompra.GeneraPedidoCompraAbierto) and the orders
-- its confirmed lines make (PrcCrearPedidoCompraPrograma), with their delivery notes and invoices.
CREATE TABLE "tbProgramaCompraCabecera" (
    "IDPrograma" varchar(25) NOT NULL PRIMARY KEY,
    "IDContador" varchar(10),
    "FechaPrograma" timestamp,
    "IDProveedor" varchar(25),
    "IDCentroGestion" varchar(10),
    "IDAlmacen" varchar(10),
    "IDCondicionPago" varchar(10),
    "IDFormaPago" varchar(10),
    "IDMoneda" varchar(10),
    "IDCondicionEnvio" varchar(10),
    "IDFormaEnvio" varchar(10),
    "IDOperario" varchar(10),
    "IDDireccionPedido" integer,
    "IDPedido" integer,
    "Activo" boolean DEFAULT true,
    "Texto" text,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbProgramaCompraLinea" (
    "IDLineaPrograma" integer NOT NULL PRIMARY KEY,
    "IDPrograma" varchar(25) NOT NULL,
    "IDOrdenLinea" integer DEFAULT 1,
    "TipoLineaCompra" integer DEFAULT 0,
    "IDArticulo" varchar(25),
    "DescArticulo" varchar(300),
    "RefProveedor" varchar(50),
    "DescRefProveedor" varchar(300),
    "IDAlmacen" varchar(10),
    "IDUdMedida" varchar(10),
    "IDUdInterna" varchar(10),
    "Factor" double precision DEFAULT 1,
    "IDTipoIva" varchar(10),
    "CContable" varchar(25),
    "FechaEntrega" timestamp,
    "QPrevista" double precision DEFAULT 0,
    "QInterna" double precision DEFAULT 0,
    "QConfirmada" double precision DEFAULT 0,
    "QServida" double precision DEFAULT 0,
    "Confirmada" integer DEFAULT 0,
    "FechaConfirmacion" timestamp,
    "UdValoracion" double precision DEFAULT 1,
    "Precio" double precision DEFAULT 0,
    "PrecioA" double precision DEFAULT 0,
    "PrecioB" double precision DEFAULT 0,
    "Dto1" double precision DEFAULT 0,
    "Dto2" double precision DEFAULT 0,
    "Dto3" double precision DEFAULT 0,
    "Importe" double precision DEFAULT 0,
    "ImporteA" double precision DEFAULT 0,
    "ImporteB" double precision DEFAULT 0,
    "IDContrato" varchar(25),
    "IdLineaContrato" integer,
    "IDOferta" varchar(25),
    "IDSolicitud" varchar(25),
    "IDObra" integer,
    "IDTrabajo" integer,
    "IDOrden" integer,
    "IDOrdenRuta" integer,
    "Secuencia" integer,
    "IDOperario" varchar(10),
    "IDMntoOTPrev" integer,
    "IDOT" integer,
    "Texto" text,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbHistProgramaCompra" (
    "IDHistProg" integer NOT NULL PRIMARY KEY,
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

-- The suppliers' addresses (077 ProveedorDireccion), where no other part declares them yet: the
-- order address of a programme or an order (Tipo: 097 enumpdTipoDireccion).
CREATE TABLE IF NOT EXISTS "tbProveedorDireccion" (
    "IDDireccion" integer NOT NULL PRIMARY KEY,
    "IDProveedor" varchar(25) NOT NULL,
    "Tipo" integer DEFAULT 0,
    "RazonSocial" varchar(300),
    "Direccion" varchar(300),
    "CodPostal" varchar(25),
    "Poblacion" varchar(100),
    "Provincia" varchar(100),
    "IDPais" varchar(10),
    "Telefono" varchar(50),
    "Fax" varchar(50),
    "Email" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- An order from a programme: its centre, warehouse, conditions, operator and address; its lines
-- keep the programme line they order and what the programme line carried.
ALTER TABLE "tbPedidoCompraCabecera" ADD COLUMN IF NOT EXISTS "IDCentroGestion" varchar(10);
ALTER TABLE "tbPedidoCompraCabecera" ADD COLUMN IF NOT EXISTS "IDAlmacen" varchar(10);
ALTER TABLE "tbPedidoCompraCabecera" ADD COLUMN IF NOT EXISTS "IDCondicionPago" varchar(10);
ALTER TABLE "tbPedidoCompraCabecera" ADD COLUMN IF NOT EXISTS "IDFormaPago" varchar(10);
ALTER TABLE "tbPedidoCompraCabecera" ADD COLUMN IF NOT EXISTS "IDFormaEnvio" varchar(10);
ALTER TABLE "tbPedidoCompraCabecera" ADD COLUMN IF NOT EXISTS "IDCondicionEnvio" varchar(10);
ALTER TABLE "tbPedidoCompraCabecera" ADD COLUMN IF NOT EXISTS "IDOperario" varchar(10);
ALTER TABLE "tbPedidoCompraCabecera" ADD COLUMN IF NOT EXISTS "IDDireccion" integer;
ALTER TABLE "tbPedidoCompraCabecera" ADD COLUMN IF NOT EXISTS "Texto" text;
-- An order's totals (PedidoCompraCabecera.CalcularTotales): its lines' amount, its discounts, base,
-- VAT and total, and the lines' amount in currencies A and B.
ALTER TABLE "tbPedidoCompraCabecera" ADD COLUMN IF NOT EXISTS "ImpPedido" double precision DEFAULT 0;
ALTER TABLE "tbPedidoCompraCabecera" ADD COLUMN IF NOT EXISTS "ImpPedidoA" double precision DEFAULT 0;
ALTER TABLE "tbPedidoCompraCabecera" ADD COLUMN IF NOT EXISTS "ImpPedidoB" double precision DEFAULT 0;
ALTER TABLE "tbPedidoCompraCabecera" ADD COLUMN IF NOT EXISTS "Dto" double precision DEFAULT 0;
ALTER TABLE "tbPedidoCompraCabecera" ADD COLUMN IF NOT EXISTS "DtoProntoPago" double precision DEFAULT 0;
ALTER TABLE "tbPedidoCompraCabecera" ADD COLUMN IF NOT EXISTS "BaseImponible" double precision DEFAULT 0;
ALTER TABLE "tbPedidoCompraCabecera" ADD COLUMN IF NOT EXISTS "ImpIVA" double precision DEFAULT 0;
ALTER TABLE "tbPedidoCompraCabecera" ADD COLUMN IF NOT EXISTS "ImpTotal" double precision DEFAULT 0;
ALTER TABLE "tbPedidoCompraLinea" ADD COLUMN IF NOT EXISTS "FechaEntrega" timestamp;
ALTER TABLE "tbPedidoCompraLinea" ADD COLUMN IF NOT EXISTS "IDPrograma" varchar(25);
ALTER TABLE "tbPedidoCompraLinea" ADD COLUMN IF NOT EXISTS "IDLineaPrograma" integer;
ALTER TABLE "tbPedidoCompraLinea" ADD COLUMN IF NOT EXISTS "RefProveedor" varchar(50);
ALTER TABLE "tbPedidoCompraLinea" ADD COLUMN IF NOT EXISTS "IDUdInterna" varchar(10);
ALTER TABLE "tbPedidoCompraLinea" ADD COLUMN IF NOT EXISTS "Factor" double precision DEFAULT 1;
ALTER TABLE "tbPedidoCompraLinea" ADD COLUMN IF NOT EXISTS "QInterna" double precision DEFAULT 0;
ALTER TABLE "tbPedidoCompraLinea" ADD COLUMN IF NOT EXISTS "IDTipoIva" varchar(10);
ALTER TABLE "tbPedidoCompraLinea" ADD COLUMN IF NOT EXISTS "CContable" varchar(25);

-- The programme shown, with the supplier's name and address (those of its order address when it has one).
CREATE VIEW "frmMntoProgramaCompra" AS
    SELECT p.*, COALESCE(d."RazonSocial", v."RazonSocial", v."DescProveedor") AS "RazonSocial",
           COALESCE(d."Telefono", v."Telefono") AS "Telefono", COALESCE(d."Fax", v."Fax") AS "Fax",
           COALESCE(d."Direccion", v."Direccion") AS "Direccion", COALESCE(d."CodPostal", v."CodPostal") AS "CodPostal",
           COALESCE(d."Poblacion", v."Poblacion") AS "Poblacion", COALESCE(d."Provincia", v."Provincia") AS "Provincia"
      FROM "tbProgramaCompraCabecera" p
      LEFT JOIN "tbMaestroProveedor" v ON v."IDProveedor" = p."IDProveedor"
      LEFT JOIN "tbProveedorDireccion" d ON d."IDDireccion" = p."IDDireccionPedido";

CREATE VIEW "vfrmMntoProgramaCompraLinea" AS
    SELECT l.*, o."NObra", CAST(NULL AS varchar(25)) AS "CodTrabajo", f."NOrden", ot."NROT"
      FROM "tbProgramaCompraLinea" l
      LEFT JOIN "tbObraCabecera" o ON o."IDObra" = l."IDObra"
      LEFT JOIN "tbOrdenFabricacion" f ON f."IDOrden" = l."IDOrden"
      LEFT JOIN "tbMntoOT" ot ON ot."IDOT" = l."IDOT";

-- The lines to confirm: those of active programmes, with what is still to confirm (QPendiente).
CREATE VIEW "vFrmConfirmacionProgramaCompra" AS
    SELECT l."IDLineaPrograma", l."IDPrograma", p."IDProveedor", v."DescProveedor", p."IDCentroGestion",
           l."IDArticulo", l."DescArticulo", l."RefProveedor", l."FechaEntrega", l."QPrevista", l."QConfirmada",
           l."QServida", GREATEST(COALESCE(l."QPrevista", 0) - COALESCE(l."QConfirmada", 0), 0) AS "QPendiente",
           l."IDUdMedida", l."FechaConfirmacion", CAST(l."Confirmada" = 1 AS boolean) AS "Confirmada"
      FROM "tbProgramaCompraLinea" l
      JOIN "tbProgramaCompraCabecera" p ON p."IDPrograma" = l."IDPrograma"
      LEFT JOIN "tbMaestroProveedor" v ON v."IDProveedor" = p."IDProveedor"
     WHERE p."Activo";

-- What is still to receive of a programme, by article, year and month (frmPlanEntrega).
CREATE VIEW "vFrmProgramaCompraPlanEntregas" AS
    SELECT l."IDPrograma", l."IDArticulo", max(l."DescArticulo") AS "DescArticulo",
           CAST(extract(year FROM l."FechaEntrega") AS integer) AS "Año",
           CAST(extract(month FROM l."FechaEntrega") AS integer) AS "Mes",
           sum(COALESCE(l."QPrevista", 0) - COALESCE(l."QServida", 0)) AS "QPendiente"
      FROM "tbProgramaCompraLinea" l
     WHERE l."FechaEntrega" IS NOT NULL
     GROUP BY l."IDPrograma", l."IDArticulo", extract(year FROM l."FechaEntrega"), extract(month FROM l."FechaEntrega");

-- The history of the programmes' lines, with the supplier and the article's family (MntoHistProg, FrmMod).
CREATE VIEW "vFrmHistProgCompra" AS
    SELECT h.*, p."IDProveedor", pr."DescProveedor", l."IDArticulo", l."DescArticulo", a."IDFamilia"
      FROM "tbHistProgramaCompra" h
      LEFT JOIN "tbProgramaCompraCabecera" p ON p."IDPrograma" = h."IDPrograma"
      LEFT JOIN "tbMaestroProveedor" pr ON pr."IDProveedor" = p."IDProveedor"
      LEFT JOIN "tbProgramaCompraLinea" l ON l."IDLineaPrograma" = h."IDLineaPrograma"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo";

-- The purchase delivery notes of an order, and the invoices of a delivery note (the programme's tracking tree).
CREATE VIEW "vFrmMntoProgramasAlbaranesCompra" AS
    SELECT DISTINCT l."IDPedido", a."IDAlbaran", a."NAlbaran", a."FechaAlbaran"
      FROM "tbAlbaranCompraLinea" l JOIN "tbAlbaranCompraCabecera" a ON a."IDAlbaran" = l."IDAlbaran"
     WHERE l."IDPedido" IS NOT NULL;
CREATE VIEW "vFrmMntoProgramasFacturasCompra" AS
    SELECT DISTINCT al."IDPedido", al."IDAlbaran", f."IDFactura", f."NFactura", f."FechaFactura"
      FROM "tbFacturaCompraLinea" fl
      JOIN "tbAlbaranCompraLinea" al ON al."IDLineaAlbaran" = fl."IDLineaAlbaran"
      JOIN "tbFacturaCompraCabecera" f ON f."IDFactura" = fl."IDFactura";
