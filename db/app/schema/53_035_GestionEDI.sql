-- 035 GestionEDI: the views of the EDI screens: the EDI orders read (vEDICIPedidoPrograma) and
-- the detail of one (frmCIDetalleRPedProgEDI: what Expertis served the customer of the article
-- against what the order says), the history of the orders integrated, the formats' lines, and
-- the delivery notes and invoices of the EDI customers to send as files.
CREATE VIEW "vEDICIPedidoPrograma" AS
SELECT c."IDPedidoEDI", c."ClaveEDI", c."PedidoCliente", c."FechaPedido", c."FechaEntrega", c."IDCliente",
       cl."DescCliente", c."IDConsignatario", c."IDArticulo", a."DescArticulo", c."IDPrograma", c."IDPedido",
       c."IDUltimoAlbaran", c."QAcumuladaRecibida", c."Mantener", c."Errores"
  FROM "tbEDIPedidoVentaCabecera" c
  LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente"
  LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = c."IDArticulo";

CREATE VIEW "frmCIDetalleRPedProgEDI" AS
SELECT c."IDPedidoEDI", c."FechaPedido", c."IDArticulo", c."IDCliente", c."IDConsignatario", c."IDPedido",
       c."IDPrograma", c."PedidoCliente", cl."VerificarEDI", c."IDUltimoAlbaran",
       c."QAcumuladaRecibida" AS "QAcumRecibidaEDI", c."QAcumuladaRetrasada" AS "QAcumRetrasada",
       (SELECT MIN(ac."RefCliente") FROM "tbArticuloCliente" ac
         WHERE ac."IDCliente" = c."IDCliente" AND ac."IDArticulo" = c."IDArticulo") AS "RefCliente",
       c."Mantener", c."Errores"
  FROM "tbEDIPedidoVentaCabecera" c LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente";

-- The delivery note lines of the customer of an EDI order, of its article.
CREATE VIEW "vCTLCIAlbaranesEDI" AS
SELECT c."IDPedidoEDI", l."IDLineaAlbaran", a."IDAlbaran", a."NAlbaran", a."FechaAlbaran", l."IDArticulo",
       l."QServida", l."EstadoFactura"
  FROM "tbEDIPedidoVentaCabecera" c
  JOIN "tbAlbaranVentaCabecera" a ON a."IDCliente" = c."IDCliente"
  JOIN "tbAlbaranVentaLinea" l ON l."IDAlbaran" = a."IDAlbaran" AND l."IDArticulo" = c."IDArticulo";

CREATE VIEW "vCTLCIConsultaHistoricoCabecera" AS SELECT * FROM "tbEDIHistoricoCabecera";
CREATE VIEW "frmCIDetalleHistPedProgEDI" AS
SELECT h.*, (SELECT MIN(ac."RefCliente") FROM "tbArticuloCliente" ac
              WHERE ac."IDCliente" = h."IDCliente" AND ac."IDArticulo" = h."IDArticulo") AS "RefCliente",
       h."QAcumuladaRetrasada" AS "QAcumRetrasada"
  FROM "tbEDIHistoricoCabecera" h;
CREATE VIEW "vCTLCIConsultaHistoricoLinea" AS SELECT * FROM "tbEDIHistoricoLinea";
CREATE VIEW "vCTLCIConsultaHistoricoPrograma" AS SELECT * FROM "tbEDIHistoricoPrograma";
CREATE VIEW "vCTLCIConsultaHistoricoPedido" AS SELECT * FROM "tbEDIHistoricoPedido";
CREATE VIEW "vCTLCIConsultaHistoricoAlbaran" AS
SELECT h."IDPedidoEDI", l."IDLineaAlbaran", a."IDAlbaran", a."NAlbaran", a."FechaAlbaran", l."IDArticulo",
       l."QServida", l."EstadoFactura"
  FROM "tbEDIHistoricoCabecera" h
  JOIN "tbAlbaranVentaCabecera" a ON a."IDCliente" = h."IDCliente"
  JOIN "tbAlbaranVentaLinea" l ON l."IDAlbaran" = a."IDAlbaran" AND l."IDArticulo" = h."IDArticulo";

CREATE VIEW "frmMntoFormatoEDI" AS SELECT * FROM "tbEDIFormatoLineas";

-- The delivery notes and invoices of the customers that take EDI (their format, IDEDIFormato).
CREATE VIEW "vFrmMntoPrintAVEDI" AS
SELECT a."IDAlbaran", a."NAlbaran", a."IDContador", a."FechaAlbaran", a."IDCliente", cl."DescCliente",
       cl."IDEDIFormato", a."Estado", COALESCE(a."GeneradoFichero", false) AS "GeneradoFichero"
  FROM "tbAlbaranVentaCabecera" a JOIN "tbMaestroCliente" cl ON cl."IDCliente" = a."IDCliente"
 WHERE cl."IDEDIFormato" IS NOT NULL;

CREATE VIEW "VFrmMntoPrintFVEDI" AS
SELECT f."IDFactura", f."NFactura", f."IDContador", f."FechaFactura", f."IDCliente", cl."DescCliente",
       cl."IDEDIFormato", f."Estado", f."ImpTotal", COALESCE(f."GeneradoFichero", false) AS "GeneradoFichero"
  FROM "tbFacturaVentaCabecera" f JOIN "tbMaestroCliente" cl ON cl."IDCliente" = f."IDCliente"
 WHERE cl."IDEDIFormato" IS NOT NULL;
