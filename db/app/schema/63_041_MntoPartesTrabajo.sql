-- 041 MntoMaestro's work reports (MntoPartesTrabajo): a worker (header) and his control lines of
-- the work orders by tab (labour, materials, expenses; the screen filters them by type, worker and
-- date), each with its order's number, whether it is billable and closed, and its request date.
CREATE VIEW "frmMntoPartesTrabajo" AS
  SELECT o.*, c."DescCategoria", f."DescOficio", p."DescProveedor"
    FROM "tbMaestroOperario" o
    LEFT JOIN "tbMaestroCategoria" c ON c."IDCategoria" = o."IDCategoria"
    LEFT JOIN "tbMaestroOficio" f ON f."IDOficio" = o."IDOficio"
    LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = o."IDProveedor";

CREATE VIEW "vFrmMntoOTPartesTrabajoMOD" AS
  SELECT t.*, ot."NROT", ot."Facturable", ot."FechaSolicitud", e."Cierre", h."DescHora", t."IDFacturaVenta" AS "IDFactura"
    FROM "tbMntoOTControlLinea" t
    LEFT JOIN "tbMntoOT" ot ON ot."IDOT" = t."IDOT" LEFT JOIN "tbMntoOTEstado" e ON e."IDEstadoOT" = ot."IDEstadoOT"
    LEFT JOIN "tbMaestroHora" h ON h."IDHora" = t."IDHora";

CREATE VIEW "vFrmMntoOTPartesTrabajoMateriales" AS
  SELECT t.*, ot."NROT", ot."Facturable", ot."FechaSolicitud", e."Cierre", t."IDFacturaVenta" AS "IDFactura",
         ar."GestionStockPorLotes", ar."NSerieObligatorio"
    FROM "tbMntoOTControlLinea" t
    LEFT JOIN "tbMntoOT" ot ON ot."IDOT" = t."IDOT" LEFT JOIN "tbMntoOTEstado" e ON e."IDEstadoOT" = ot."IDEstadoOT"
    LEFT JOIN "tbMaestroArticulo" ar ON ar."IDArticulo" = t."IDArticulo";

CREATE VIEW "vFrmMntoOTPartesTrabajoGastos" AS
  SELECT t.*, ot."NROT", ot."Facturable", ot."FechaSolicitud", e."Cierre", t."IDFacturaVenta" AS "IDFactura"
    FROM "tbMntoOTControlLinea" t
    LEFT JOIN "tbMntoOT" ot ON ot."IDOT" = t."IDOT" LEFT JOIN "tbMntoOTEstado" e ON e."IDEstadoOT" = ot."IDEstadoOT";
