-- 075 Mnto: what the rules of a work order read when its asset, customer or project change (MntoOT,
-- the work orders' screen MNTOOT).

-- The site address of a project: the customer's address the project is sent to (its IDDireccion).
CREATE OR REPLACE VIEW "vFrmDireccionObras" AS
SELECT o."IDObra", o."NObra", o."IDCliente", o."IDDireccion", d."Direccion", d."CodPostal", d."Poblacion", d."Provincia"
  FROM "tbObraCabecera" o
  JOIN "tbClienteDireccion" d ON d."IDDireccion" = o."IDDireccion";

-- With rental management: the delivery note lines an asset went out on (Lote is the asset), with the
-- project, job and customer they went to; the rule asks for the lines of the deposit notes.
CREATE OR REPLACE VIEW "vFrmMntoOTActivoObra" AS
SELECT l."IDLineaAlbaran", c."IDAlbaran", c."NAlbaran", c."IDTipoAlbaran", c."FechaAlbaran", l."Lote", l."IDArticulo",
       l."IDObra", l."IDTrabajo", c."IDCliente"
  FROM "tbAlbaranVentaLinea" l
  JOIN "tbAlbaranVentaCabecera" c ON c."IDAlbaran" = l."IDAlbaran";

-- ... the same lines, as the rule reads them when the customer or the project is the one changed.
CREATE OR REPLACE VIEW "vFrmMntoOTActivoObraCliente" AS
SELECT v.*, cl."DescCliente", o."NObra", o."DescObra"
  FROM "vFrmMntoOTActivoObra" v
  LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = v."IDCliente"
  LEFT JOIN "tbObraCabecera" o ON o."IDObra" = v."IDObra";
