-- 046 PedidoCompra: the searches of two columns of the purchase order's lines (MPEDC).
-- IDContrato: the supplier's contract lines of an article, in force between their dates, with what is
-- left of the contracted quantity (QSobrante: QContratada less what the purchase order lines that call
-- on the contract line ordered); the line takes the contract line, its unit, valuation unit and price.
CREATE VIEW "vFrmPedidoCompraContratosArticulo" AS
    SELECT l."IDContrato", l."IDLineaContrato", c."DescContrato", c."IDProveedor", l."IDArticulo", l."DescArticulo",
           l."IDUDCompra", l."UDValoracion", l."Precio", l."Dto1", l."Dto2", l."Dto3", l."FechaInicioContrato", l."FechaFinContrato",
           l."QContratada", coalesce(p."QPedida", 0) AS "QPedida", coalesce(l."QContratada", 0) - coalesce(p."QPedida", 0) AS "QSobrante"
      FROM "tbContratoLinea" l
      JOIN "tbContratoCabecera" c ON c."IDContrato" = l."IDContrato"
      LEFT JOIN (SELECT pl."IDLineaContrato", sum(pl."QPedida") AS "QPedida"
                   FROM "tbPedidoCompraLinea" pl
                  WHERE pl."IDLineaContrato" IS NOT NULL
                  GROUP BY pl."IDLineaContrato") p ON p."IDLineaContrato" = l."IDLineaContrato";

-- NOrden (a concept line's manufacturing order): the operations of the manufacturing orders of an
-- article (the order's), each with its order, sequence and centre; the line takes the order, the
-- operation and its sequence.
CREATE VIEW "vFrmSearchArticuloOrdenRuta" AS
    SELECT o."NOrden", r."IDOrden", r."IDOrdenRuta", r."Secuencia", o."IDArticulo", r."IDOperacion", r."DescOperacion",
           r."TipoOperacion", r."IDCentro", r."QFabricar", o."Estado"
      FROM "tbOrdenRuta" r
      JOIN "tbOrdenFabricacion" o ON o."IDOrden" = r."IDOrden";
