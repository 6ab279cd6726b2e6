-- 005 BdgEntrada: the pallets' ticket of a grape intake (BDGTKTPALET), the intake with its grower,
-- variety and vineyard; the screen repeats its row a pallet and numbers it in Palet.
CREATE OR REPLACE VIEW "vRptBdgTicketEntradaUvaPalet" AS
SELECT e."IDEntrada", e."NEntrada", e."Fecha", e."Vendimia", e."IDCartillista", ca."DescCartillista", e."IDVariedad", va."DescVariedad",
       e."IDFinca", f."CFinca", f."DescFinca", e."Neto", e."NumeroPalets", CAST(NULL AS varchar(20)) AS "Palet"
  FROM "tbBdgEntrada" e
  LEFT JOIN "tbBdgCartillista" ca ON ca."IDCartillista" = e."IDCartillista"
  LEFT JOIN "tbBdgVariedad" va ON va."IDVariedad" = e."IDVariedad"
  LEFT JOIN "tbBdgFinca" f ON f."IDFinca" = e."IDFinca";
