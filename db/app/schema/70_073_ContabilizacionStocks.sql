-- 073 Financiero: the postings of the stock documents of the permanent inventory, each opened in
-- the accounting simulation (CISIMUCONT) from its screen; the accounts the views give no value for
-- are taken from the posting templates (db/app/seed/70_073_ContabilizacionStocks.sql).

-- A purchase delivery note line to post (039 CICONTAAC "Contabilizar"; PrcContabilizacionAlbaranCompra):
-- its note's number, date and exchange rate, its states and whether it is special, its amount in
-- currency A, the stock account of the article's family and the supplier's account.
CREATE OR REPLACE VIEW "vNegEnlaceContableMovimientosAC" AS
    SELECT l."IDLineaAlbaran", l."IDAlbaran", c."NAlbaran", c."FechaAlbaran", c."IDProveedor", l."IDArticulo", l."IDAlmacen",
           l."QServida", l."Importe", l."ImporteA", l."EstadoStock", l."EstadoFactura", l."Especial", l."Contabilizado",
           l."IDObra", c."CambioB", f."CCStocks" AS "CCMercancia", p."CCProveedor"
      FROM "tbAlbaranCompraLinea" l
      JOIN "tbAlbaranCompraCabecera" c ON c."IDAlbaran" = l."IDAlbaran"
      LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = c."IDProveedor"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo"
      LEFT JOIN "tbMaestroFamilia" f ON f."IDTipo" = a."IDTipo" AND f."IDFamilia" = a."IDFamilia";

-- The analytic split of a purchase delivery note line's goods when the postings apply analytics
-- (PrcCrearAsientoAlbaranCompra.CrearAnalitica): the line's amount over the cost centres of its
-- article by their percentage, on the stock account of the article's family, on the debit side,
-- with the management centre of the line's warehouse.
CREATE OR REPLACE VIEW "vNegEnlaceContableACArticuloAnalitico" AS
    SELECT l."IDLineaAlbaran", f."CCStocks" AS "IDCContable", CAST('D' AS varchar(1)) AS "DH", l."IDObra",
           aa."IDCentroCoste", al."IDCentroGestion", aa."Porcentaje",
           l."ImporteA" * aa."Porcentaje" / 100 AS "ImporteA", l."ImporteB" * aa."Porcentaje" / 100 AS "ImporteB"
      FROM "tbAlbaranCompraLinea" l
      JOIN "tbArticuloAnalitica" aa ON aa."IDArticulo" = l."IDArticulo"
      JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo"
      LEFT JOIN "tbMaestroFamilia" f ON f."IDTipo" = a."IDTipo" AND f."IDFamilia" = a."IDFamilia"
      LEFT JOIN "tbMaestroAlmacen" al ON al."IDAlmacen" = l."IDAlmacen";

-- A sales delivery note line to post (002 MALB "Contabilizar Linea Albarán", 039 CICONTAAV
-- "Contabilizar"; PrcContabilizacionAlbaranVenta): its note's number, date and exchange rate, its
-- states, its cost (the quantity served at the line's cost price), the customer's account of the
-- notes pending invoicing and the stock account of the article's family.
CREATE OR REPLACE VIEW "vNegEnlaceContableMovimientosAV" AS
    SELECT l."IDLineaAlbaran", l."IDAlbaran", c."NAlbaran", c."FechaAlbaran", c."IDCliente", l."IDArticulo", l."IDAlmacen",
           l."QServida", l."EstadoStock", l."EstadoFactura", l."Contabilizado", l."IDObra", c."CambioB",
           coalesce(l."QServida", 0) * coalesce(l."PrecioCosteA", 0) AS "Coste",
           cl."CCClientePdte" AS "CuentaCliente", f."CCStocks" AS "CuentaMercancia"
      FROM "tbAlbaranVentaLinea" l
      JOIN "tbAlbaranVentaCabecera" c ON c."IDAlbaran" = l."IDAlbaran"
      LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo"
      LEFT JOIN "tbMaestroFamilia" f ON f."IDTipo" = a."IDTipo" AND f."IDFamilia" = a."IDFamilia";

-- The analytic split of a stock movement's entry when the postings apply analytics (039 CICONTAMOVTOS;
-- PrcCrearAsientoMovtoStocks.CrearAnaliticaTipoMovimiento): the cost centres of its article.
CREATE OR REPLACE VIEW "vNegEnlaceContableMovimientosAnalitico" AS
    SELECT h."IDLineaMovimiento", aa."IDCentroCoste", aa."Porcentaje"
      FROM "tbHistoricoMovimiento" h
      JOIN "tbArticuloAnalitica" aa ON aa."IDArticulo" = h."IDArticulo";

-- The regularisation of stocks with analytics assigned by account and article and the warehouse
-- valued (014 REGEX; RegularizacionExistencias.CalcularAnaliticaArticulo): the value of each article
-- in each warehouse at the inventory closing, by the stock account of its family, and the cost
-- centres of each article with the management centre of the warehouse.
CREATE OR REPLACE VIEW "vFrmCIRegularizacionExistenciasArticuloAlmacen" AS
    SELECT d."IDEjercicio", d."IDMesCierre", f."CCStocks", d."IDArticulo", d."IDAlmacen",
           d."ValorA" AS "ImporteA", d."ValorA" AS "ImporteB"
      FROM "tbCierreInventarioDetalle" d
      JOIN "tbMaestroArticulo" a ON a."IDArticulo" = d."IDArticulo"
      JOIN "tbMaestroFamilia" f ON f."IDTipo" = a."IDTipo" AND f."IDFamilia" = a."IDFamilia";

CREATE OR REPLACE VIEW "vNegAnaliticaArticuloRegEx" AS
    SELECT aw."IDArticulo", aw."IDAlmacen", aa."IDCentroCoste", al."IDCentroGestion", aa."Porcentaje"
      FROM "tbArticuloAlmacen" aw
      JOIN "tbArticuloAnalitica" aa ON aa."IDArticulo" = aw."IDArticulo"
      JOIN "tbMaestroAlmacen" al ON al."IDAlmacen" = aw."IDAlmacen";
