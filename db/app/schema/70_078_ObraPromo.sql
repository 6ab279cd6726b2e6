-- 078 Obra: what the rules of a promotion's unit read (the sale cards' screen, OBPROFICHA).

-- The advances of a unit given back because its sale was cancelled: the unit's due dates of a
-- cancellation class (TipoVencimiento 4) already invoiced, as credited amounts (ImpAbonadoA). A
-- retained term of the unit (ObraPromoVencimiento.CambioIDPromoClaseVencimiento) keeps what was given
-- back, with its sign changed.
CREATE OR REPLACE VIEW "vNegAbonoAnticiposPorAnulacionPorLocal" AS
SELECT v."IDLocal", sum(coalesce(v."ImpVencimientoA", 0)) AS "ImpAbonadoA"
  FROM "tbObraPromoLocalVencimiento" v
  JOIN "tbObraPromoClaseVencimiento" cv ON cv."IDPromoClaseVencimiento" = v."IDPromoClaseVencimiento"
 WHERE cv."TipoVencimiento" = 4 AND coalesce(v."Facturado", false)
 GROUP BY v."IDLocal";
