-- 047 PedidoVenta: the views of the sales order screen, made after every part has added its order
-- columns (the header with its customer's group flag, the lines with their commercial offer's number,
-- the lines' analytic split), and the traces of a sales order between the group's companies
-- (tbGRPPedidoVentaCompraLinea of 046): the purchase orders made from it here (principal) and the
-- purchase order of another company it was made for (secondary, in the database IDBDPrincipal).
ALTER TABLE "tbGRPPedidoVentaCompraLinea"
    ADD COLUMN IF NOT EXISTS "IDBDPrincipal" uuid;

DROP VIEW IF EXISTS "frmMntoPedidoVenta";
CREATE VIEW "frmMntoPedidoVenta" AS
    SELECT pv.*, coalesce(c."EmpresaGrupo", false) AS "EmpresaGrupo", c."DescCliente"
      FROM "tbPedidoVentaCabecera" pv
      LEFT JOIN "tbMaestroCliente" c ON c."IDCliente" = pv."IDCliente";

DROP VIEW IF EXISTS "VFrmMntoPedidoVentaLinea";
CREATE VIEW "VFrmMntoPedidoVentaLinea" AS
    SELECT l.*, oc."NumOferta"
      FROM "tbPedidoVentaLinea" l
      LEFT JOIN "tbOfertaComercialCabecera" oc ON oc."IDOfertaComercial" = l."IDOfertaComercial";

DROP VIEW IF EXISTS "VfrmMntoPedidoVentaAnalitica";
CREATE VIEW "VfrmMntoPedidoVentaAnalitica" AS
    SELECT a.*, cc."DescCentroCoste"
      FROM "tbPedidoVentaAnalitica" a
      LEFT JOIN "tbMaestroCentroCosteAnalitica" cc ON cc."IDCentroCoste" = a."IDCentroCoste";

DROP VIEW IF EXISTS "vNegGRPTrazaPVPrincipal";
CREATE VIEW "vNegGRPTrazaPVPrincipal" AS
    SELECT g."IDLineaPCPrincipal", g."IDPCPrincipal", pc."NPedido" AS "NPCPrincipal", pc."IDProveedor", p."DescProveedor",
           g."IDPVPrincipal", g."IDLineaPVPrincipal", g."IDBDSecundaria", g."IDPVSecundaria", g."NPVSecundaria"
      FROM "tbGRPPedidoVentaCompraLinea" g
      JOIN "tbPedidoCompraCabecera" pc ON pc."IDPedido" = g."IDPCPrincipal"
      LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = pc."IDProveedor";

DROP VIEW IF EXISTS "vNegGRPTrazaPVSecundaria";
CREATE VIEW "vNegGRPTrazaPVSecundaria" AS
    SELECT g."IDLineaPCPrincipal", g."IDPCPrincipal", pc."NPedido" AS "NPCPrincipal", g."IDBDPrincipal",
           g."IDPVSecundaria", g."NPVSecundaria"
      FROM "tbGRPPedidoVentaCompraLinea" g
      LEFT JOIN "tbPedidoCompraCabecera" pc ON pc."IDPedido" = g."IDPCPrincipal"
     WHERE g."IDBDPrincipal" IS NOT NULL;

-- The delivery notes an order was served with and the invoices of each (the screen's tree of
-- generated documents), through the delivery note lines of the order and the invoice lines of those.
DROP VIEW IF EXISTS "TreeViewPedidoAlbaran";
CREATE VIEW "TreeViewPedidoAlbaran" AS
    SELECT DISTINCT al."IDPedido", al."IDAlbaran", ac."NAlbaran"
      FROM "tbAlbaranVentaLinea" al
      JOIN "tbAlbaranVentaCabecera" ac ON ac."IDAlbaran" = al."IDAlbaran"
     WHERE al."IDPedido" IS NOT NULL;

DROP VIEW IF EXISTS "TreeViewPedidoAlbaranFactura";
CREATE VIEW "TreeViewPedidoAlbaranFactura" AS
    SELECT DISTINCT al."IDPedido", al."IDAlbaran", fl."IDFactura", fc."NFactura"
      FROM "tbFacturaVentaLinea" fl
      JOIN "tbFacturaVentaCabecera" fc ON fc."IDFactura" = fl."IDFactura"
      JOIN "tbAlbaranVentaLinea" al ON al."IDLineaAlbaran" = fl."IDLineaAlbaran"
     WHERE al."IDPedido" IS NOT NULL;

-- The customers the order's customer box searches, with their country (advCliente), and the distributors of each
-- customer its distributor box searches (advClienteDistribuidor, filtered by the order's customer).
DROP VIEW IF EXISTS "advCliente";
CREATE VIEW "advCliente" AS
    SELECT c.*, p."DescPais"
      FROM "tbMaestroCliente" c
      LEFT JOIN "tbMaestroPais" p ON p."IDPais" = c."IDPais";

DROP VIEW IF EXISTS "advClienteDistribuidor";
CREATE VIEW "advClienteDistribuidor" AS
    SELECT d."IDCliente", d."IDClienteDistribuidor", cd."DescCliente"
      FROM "tbClienteDistribuidor" d
      LEFT JOIN "tbMaestroCliente" cd ON cd."IDCliente" = d."IDClienteDistribuidor";

