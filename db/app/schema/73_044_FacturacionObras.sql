-- 044 Obras: the projects' invoicing (CIFacturacionObras, FACTOBRAS, opened by the projects screen's
-- "Facturación"): the billing milestones not invoiced yet, with their project, client and job.
CREATE OR REPLACE VIEW "vCIFacturacionObras" AS
SELECT h."IDVencimiento", h."IDObra", o."NObra", o."DescObra", o."IDCliente", c."DescCliente", h."IDTrabajo",
       t."CodTrabajo", t."DescTrabajo", h."DescVencimiento", h."FechaVencimiento", h."IDArticulo",
       h."ImpVencimientoA", h."ImpIvaA", h."ImpTotalA"
  FROM "tbObraTrabajoFacturacion" h
  JOIN "tbObraCabecera" o ON o."IDObra" = h."IDObra"
  LEFT JOIN "tbMaestroCliente" c ON c."IDCliente" = o."IDCliente"
  LEFT JOIN "tbObraTrabajo" t ON t."IDTrabajo" = h."IDTrabajo"
 WHERE NOT coalesce(h."Facturado", false);
