-- 142 EFVDetallada (DFVD) with "Detalle Componentes": the invoice lines in currency A and, below a
-- kit's line, the components its delivery note's line holds (IDLineaPadre), with the invoice's data.
CREATE VIEW "vFrmEstadisticaFVDetalladaAKits" AS
    SELECT v.*, CAST(NULL AS integer) AS "IDLineaPadre" FROM "VFrmEstadisticaFVDetalladaA" v
    UNION ALL
    SELECT v."IDLineaFactura", v."IDFactura", v."NFactura", v."IDContador", v."FechaFactura", v."IDCliente", v."DescCliente",
           v."IDGrupoCliente", v."EmpresaGrupo", v."IDCentroGestion", k."IDArticulo", k."DescArticulo",
           a."IDTipo", a."IDFamilia", k."QServida", k."Precio", coalesce(k."ImporteA", 0), coalesce(k."ImporteA", 0), k."IDAlbaran",
           v."IDPedido", v."IDObra", v."IDTrabajo", v."DescTrabajo", k."IDLineaPadre"
      FROM "VFrmEstadisticaFVDetalladaA" v
      JOIN "tbFacturaVentaLinea" l ON l."IDLineaFactura" = v."IDLineaFactura"
      JOIN "tbAlbaranVentaLinea" k ON k."IDLineaPadre" = l."IDLineaAlbaran"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = k."IDArticulo";
