-- 019 ControlCaja: the data its reports bind. The rates' listing (LISTADOTARIFAS): each article's
-- price in each rate, by the article's type and family the query filters on.
CREATE VIEW "vRptComparativaTarifas" AS
    SELECT t.* FROM "vCIConsultaTarifa" t;
-- The transfer note (ALBTRANS): the note's lines with its number, date, centres and warehouses.
CREATE VIEW "vrptAlbaranTransferencia" AS
    SELECT l.*, t."NAlbaranTransferencia", t."FechaAlbaran", t."IDCentroGestionSolicitante",
           t."IDCentroGestionSolicitado", t."IDAlmacenOrigen" AS "IDAlmacenOrigenAlbaran",
           t."IDAlmacenDestino" AS "IDAlmacenDestinoAlbaran", t."IDOperario"
      FROM "tbAlbaranTransferenciaLinea" l
      JOIN "tbAlbaranTransferenciaCabecera" t ON t."IDAlbaranTransferencia" = l."IdAlbaranTransferencia";
