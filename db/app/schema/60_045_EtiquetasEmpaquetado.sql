-- 045 OrdenFabricacion: the packing labels of an order's work reports (MntCtlProdOFCompleta's
-- "Reimprimir etiquetas": frmSeleccionOFControl lists the reports of the order's article, Impresora
-- makes the labels of the chosen one): each report's good parts of the order's article, with the
-- order's lot and drawing level.
CREATE OR REPLACE VIEW "vRptEtiquetasEmpaquetado" AS
SELECT p."IDOFControl", p."IDOrden", o."NOrden", o."IDArticulo", a."DescArticulo", p."QBuena", p."QBuena" AS "Cantidad",
       coalesce(p."FechaFin", p."FechaInicio") AS "FechaMovimiento", p."IDOperario" AS "IdOperario", o."Lote", o."NivelPlano"
  FROM "tbOFControl" p
  JOIN "tbOrdenFabricacion" o ON o."IDOrden" = p."IDOrden"
  LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = o."IDArticulo";

-- The same labels as ReimpresionEtiqueta's "Reimprimir" reads them (GenerarEtiquetas2): a work
-- report of an order, its article, date, operator, lot and drawing level.
CREATE OR REPLACE VIEW "vRptEtiquetasEmpaquetado2" AS
SELECT "IDOFControl", "IDOrden", "IDArticulo", "DescArticulo", "FechaMovimiento", "IdOperario", "Lote", "NivelPlano"
  FROM "vRptEtiquetasEmpaquetado";
