-- 005 BdgEntradaB (BDGENTRB): the growers' cards its growers' grid finds by number (NCartilla), each
-- grower's card of a harvest with the grower's name and what is still to deliver on it.
CREATE VIEW "frmBdgCartillistaDisponibleVendimia" AS
    SELECT cv."IDCartillista", c."DescCartillista", cv."Vendimia", cv."NCartilla",
           cv."MaxT" - cv."EntrgdT" AS "DisponibleT", cv."MaxB" - cv."EntrgdB" AS "DisponibleB"
      FROM "tbBdgCartillistaVendimia" cv
      JOIN "tbBdgCartillista" c ON c."IDCartillista" = cv."IDCartillista";
