-- 043 ObraPromo: the sale card's receipts (vFichaVentaRecibos): the unit's due dates, whose amount in
-- words and number (n/total) the card writes as it prints them. (After 51_043.)
CREATE OR REPLACE VIEW "VFichaVentaRecibos" AS
SELECT v.*, l."DescLocal", c."DescCliente", ''::varchar(300) AS "ImporteLetras", ''::varchar(20) AS "Recibo"
  FROM "tbObraPromoLocalVencimiento" v
  LEFT JOIN "tbObraPromoLocal" l ON l."IDLocal" = v."IDLocal"
  LEFT JOIN "tbMaestroCliente" c ON c."IDCliente" = v."IDCliente";
