-- 046 PedidoCompra: the purchase order screen (MntoPedidoCompra). The order's header columns its
-- controls show and keep (view frmMntoPedidoCompra: the order, its supplier's e-mail and group flag,
-- its fiscal year by date, the management centre's address), its lines' columns (view
-- vfrmMntoPedidoCompraLinea: the line, its project, work, work order and manufacturing order
-- numbers), the analytic split of a line (VfrmMntoPedidoCompraAnalitica), the costs of a line
-- (tbPedidoCompraLineaGasto, frmGastos) and the links of purchases and sales between the group's
-- companies (tbGRPPedidoVentaCompraLinea, traced by vNegGRPTrazaPCPrincipal).
ALTER TABLE "tbPedidoCompraCabecera"
    ADD COLUMN IF NOT EXISTS "FechaEntrega" timestamp,
    ADD COLUMN IF NOT EXISTS "IDCentroCoste" varchar(25),
    ADD COLUMN IF NOT EXISTS "IDDiaPago" varchar(10),
    ADD COLUMN IF NOT EXISTS "DepartamentoSolicitante" varchar(100),
    ADD COLUMN IF NOT EXISTS "ResponsableCompras" varchar(100),
    ADD COLUMN IF NOT EXISTS "ResponsableCalidad" varchar(100),
    ADD COLUMN IF NOT EXISTS "EntregaProveedor" boolean DEFAULT false,
    ADD COLUMN IF NOT EXISTS "ImpRE" double precision DEFAULT 0,
    ADD COLUMN IF NOT EXISTS "RecFinan" double precision DEFAULT 0;

ALTER TABLE "tbPedidoCompraLinea"
    ADD COLUMN IF NOT EXISTS "IDTipoIva" varchar(10),
    ADD COLUMN IF NOT EXISTS "CContable" varchar(25),
    ADD COLUMN IF NOT EXISTS "IDCentroGestion" varchar(10),
    ADD COLUMN IF NOT EXISTS "TipoLineaCompra" integer DEFAULT 0,
    ADD COLUMN IF NOT EXISTS "Dto" double precision DEFAULT 0,
    ADD COLUMN IF NOT EXISTS "DtoProntoPago" double precision DEFAULT 0,
    ADD COLUMN IF NOT EXISTS "Factor" double precision DEFAULT 1,
    ADD COLUMN IF NOT EXISTS "QInterna" double precision DEFAULT 0,
    ADD COLUMN IF NOT EXISTS "QInterna2" double precision,
    ADD COLUMN IF NOT EXISTS "IDUdInterna" varchar(10),
    ADD COLUMN IF NOT EXISTS "IDUdInterna2" varchar(10),
    ADD COLUMN IF NOT EXISTS "Texto" text,
    ADD COLUMN IF NOT EXISTS "RefProveedor" varchar(50),
    ADD COLUMN IF NOT EXISTS "DescRefProveedor" varchar(300),
    ADD COLUMN IF NOT EXISTS "SeguimientoTarifa" varchar(300),
    ADD COLUMN IF NOT EXISTS "IDContrato" varchar(25),
    ADD COLUMN IF NOT EXISTS "IDLineaContrato" integer,
    ADD COLUMN IF NOT EXISTS "IDSolicitud" varchar(25),
    ADD COLUMN IF NOT EXISTS "IDOfertaComercial" integer,
    ADD COLUMN IF NOT EXISTS "IDObra" integer,
    ADD COLUMN IF NOT EXISTS "IDTrabajo" integer,
    ADD COLUMN IF NOT EXISTS "IDOrden" integer,
    ADD COLUMN IF NOT EXISTS "IDOrdenRuta" integer,
    ADD COLUMN IF NOT EXISTS "Secuencia" integer,
    ADD COLUMN IF NOT EXISTS "IDLineaMaterial" integer,
    ADD COLUMN IF NOT EXISTS "IDActivoAImputar" varchar(25),
    ADD COLUMN IF NOT EXISTS "NSerie" varchar(50),
    ADD COLUMN IF NOT EXISTS "IDOperario" varchar(10);

CREATE TABLE IF NOT EXISTS "tbPedidoCompraLineaGasto" (
    "IDLineaGasto" integer NOT NULL PRIMARY KEY,
    "IDLineaPedido" integer NOT NULL,
    "DescGasto" varchar(300),
    "Importe" double precision DEFAULT 0,
    "ImporteA" double precision DEFAULT 0,
    "ImporteB" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbGRPPedidoVentaCompraLinea" (
    "IDLineaPCPrincipal" integer NOT NULL PRIMARY KEY,
    "IDPCPrincipal" integer NOT NULL,
    "IDPVPrincipal" integer,
    "IDLineaPVPrincipal" integer,
    "IDBDSecundaria" uuid,
    "IDPVSecundaria" integer,
    "NPVSecundaria" varchar(25),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

DROP VIEW IF EXISTS "vNegGRPTrazaPCPrincipal";
CREATE VIEW "vNegGRPTrazaPCPrincipal" AS
    SELECT g."IDLineaPCPrincipal", g."IDPCPrincipal", g."IDPVPrincipal", pv."NPedido" AS "NPVPrincipal",
           pv."IDCliente", c."DescCliente", g."IDBDSecundaria", g."IDPVSecundaria", g."NPVSecundaria"
      FROM "tbGRPPedidoVentaCompraLinea" g
      LEFT JOIN "tbPedidoVentaCabecera" pv ON pv."IDPedido" = g."IDPVPrincipal"
      LEFT JOIN "tbMaestroCliente" c ON c."IDCliente" = pv."IDCliente";

DROP VIEW IF EXISTS "frmMntoPedidoCompra";
CREATE VIEW "frmMntoPedidoCompra" AS
    SELECT pc.*, p."Email", coalesce(p."EmpresaGrupo", false) AS "EmpresaGrupo",
           (SELECT e."IDEjercicio" FROM "tbMaestroEjercicio" e
             WHERE pc."FechaPedido" BETWEEN e."FechaDesde" AND e."FechaHasta" ORDER BY e."FechaDesde" DESC LIMIT 1) AS "IDEjercicio",
           cg."Direccion" AS "DireccionCG", cg."CodPostal" AS "CodPostalCG", cg."Poblacion" AS "PoblacionCG",
           cg."Provincia" AS "ProvinciaCG", cg."Telefono" AS "TelefonoCG", cg."Fax" AS "FaxCG", cg."Email" AS "EmailCG"
      FROM "tbPedidoCompraCabecera" pc
      LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = pc."IDProveedor"
      LEFT JOIN "tbMaestroCentroGestion" cg ON cg."IDCentroGestion" = pc."IDCentroGestion";

DROP VIEW IF EXISTS "vfrmMntoPedidoCompraLinea";
CREATE VIEW "vfrmMntoPedidoCompraLinea" AS
    SELECT l.*, o."NObra", t."CodTrabajo", ot."NROT", f."NOrden"
      FROM "tbPedidoCompraLinea" l
      LEFT JOIN "tbObraCabecera" o ON o."IDObra" = l."IDObra"
      LEFT JOIN "tbObraTrabajo" t ON t."IDTrabajo" = l."IDTrabajo"
      LEFT JOIN "tbMntoOT" ot ON ot."IDOT" = l."IDOT"
      LEFT JOIN "tbOrdenFabricacion" f ON f."IDOrden" = l."IDOrden";

DROP VIEW IF EXISTS "VfrmMntoPedidoCompraAnalitica";
CREATE VIEW "VfrmMntoPedidoCompraAnalitica" AS
    SELECT a.*, cc."DescCentroCoste"
      FROM "tbPedidoCompraAnalitica" a
      LEFT JOIN "tbMaestroCentroCosteAnalitica" cc ON cc."IDCentroCoste" = a."IDCentroCoste";

-- The delivery notes an order was received with (the screen's tree of generated documents) and the
-- invoices of each (by delivery note and order).
DROP VIEW IF EXISTS "TreeViewPedidoAlbaranCompra";
CREATE VIEW "TreeViewPedidoAlbaranCompra" AS
    SELECT al."IDPedido", al."IDLineaPedido", al."IDAlbaran", ac."NAlbaran"
      FROM "tbAlbaranCompraLinea" al
      JOIN "tbAlbaranCompraCabecera" ac ON ac."IDAlbaran" = al."IDAlbaran"
     WHERE al."IDPedido" IS NOT NULL;

DROP VIEW IF EXISTS "vFrmMntoAlbaranCompraFacturasGeneradas";
CREATE VIEW "vFrmMntoAlbaranCompraFacturasGeneradas" AS
    SELECT al."IDPedido", al."IDAlbaran", fl."IDFactura", fc."NFactura", fc."FechaFactura"
      FROM "tbFacturaCompraLinea" fl
      JOIN "tbFacturaCompraCabecera" fc ON fc."IDFactura" = fl."IDFactura"
      JOIN "tbAlbaranCompraLinea" al ON al."IDLineaAlbaran" = fl."IDLineaAlbaran";
