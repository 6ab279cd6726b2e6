-- 019 ControlCaja: the stock dialogs of the till (TPV "Almacenes", frmGestionAlmacenTPV) and of the
-- sales control (TPVGV "Gestión Almacén", frmGestionAlmacen). The stock of each item in each
-- warehouse, with the item's parent and characteristics the dialogs filter by; a row chosen gives
-- the sale's line its warehouse.
CREATE OR REPLACE VIEW "vFrmMntoTPVGestionVentaStocks" AS
    SELECT aa."IDArticulo", a."DescArticulo", a."IDArticuloPadre",
           a."IDCaracteristicaArticulo1", a."IDCaracteristicaArticulo2", a."IDCaracteristicaArticulo3",
           a."IDCaracteristicaArticulo4", a."IDCaracteristicaArticulo5",
           aa."IDAlmacen", al."DescAlmacen", al."IDCentroGestion", aa."StockFisico"
      FROM "tbArticuloAlmacen" aa
      JOIN "tbMaestroArticulo" a ON a."IDArticulo" = aa."IDArticulo"
      LEFT JOIN "tbMaestroAlmacen" al ON al."IDAlmacen" = aa."IDAlmacen";

-- The till's stock dialog's price lists of the item found (by IDArticulo, among the till's lists).
CREATE OR REPLACE VIEW "vFrmMntoTPVTarifaArticulo" AS
    SELECT ta."IDTarifa", t."DescTarifa", ta."IDArticulo", a."DescArticulo", ta."Precio", ta."PVP",
           ta."Dto1", ta."Dto2", ta."Dto3"
      FROM "tbTarifaArticulo" ta
      JOIN "tbMaestroTarifa" t ON t."IDTarifa" = ta."IDTarifa"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = ta."IDArticulo";
