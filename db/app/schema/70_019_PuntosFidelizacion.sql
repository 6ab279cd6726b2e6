-- 019 ControlCaja: a loyalty card's points, as the points dialogs of the sales control (TPVGV
-- "Asignar Puntos", frmPuntosMarketing) and of the till (frmPuntosMarketingTPV) read them: what
-- the card may spend is its points assigned less those used. The card keeps its balance (Puntos,
-- from which the gifts chosen take theirs: 077 ProcesoAlbaranVenta.ADDRegalosFidelizacion).
CREATE OR REPLACE VIEW "vFrmMntoTFGridPuntos" AS
    SELECT t."IDTarjetaFidelizacion", t."IDCliente", t."FechaAlta",
           COALESCE(t."Puntos", 0) AS "PuntosAsignados", 0 AS "PuntosUtilizados"
      FROM "tbTarjetaFidelizacion" t;
