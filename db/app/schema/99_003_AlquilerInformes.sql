-- 003 Alquiler: the service order of a rental's work (LODS), the work with its rental and customer,
-- which MntoAlquiler reads by IDObra and IDTrabajo.
CREATE OR REPLACE VIEW "VrptMntoOrdenServicioGam" AS
SELECT t."IDObra", t."IDTrabajo", t."CodTrabajo", t."DescTrabajo", t."IDArticulo", a."DescArticulo", t."FechaInicio", t."FechaFin",
       o."NObra", o."DescObra", o."IDCliente", c."DescCliente", o."IDDireccion"
  FROM "tbObraTrabajo" t
  JOIN "tbObraCabecera" o ON o."IDObra" = t."IDObra"
  LEFT JOIN "tbMaestroCliente" c ON c."IDCliente" = o."IDCliente"
  LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = t."IDArticulo";
