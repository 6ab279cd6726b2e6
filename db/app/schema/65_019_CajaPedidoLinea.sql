-- 019 ControlCaja, the till's order (MntoTPVPV): a line it adds (GestionArticuloTPV.AddLinea,
-- LoadDefaultValues) keeps the order's price list, its retail price and amount and its place among
-- the lines; the order lines' view reads the line's columns, so it is made again with them.
ALTER TABLE "tbPedidoVentaLinea" ADD COLUMN IF NOT EXISTS "IDTarifa" varchar(10);
ALTER TABLE "tbPedidoVentaLinea" ADD COLUMN IF NOT EXISTS "PVP" double precision DEFAULT 0;
ALTER TABLE "tbPedidoVentaLinea" ADD COLUMN IF NOT EXISTS "ImportePVP" double precision DEFAULT 0;
ALTER TABLE "tbPedidoVentaLinea" ADD COLUMN IF NOT EXISTS "IDOrdenLinea" integer;

DROP VIEW IF EXISTS "VFrmMntoPedidoVentaLinea";
CREATE VIEW "VFrmMntoPedidoVentaLinea" AS
    SELECT l.*, oc."NumOferta"
      FROM "tbPedidoVentaLinea" l
      LEFT JOIN "tbOfertaComercialCabecera" oc ON oc."IDOfertaComercial" = l."IDOfertaComercial";
