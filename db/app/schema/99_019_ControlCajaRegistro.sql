-- 019 ControlCaja: the items a loyalty card's points buy (frmPuntosMarketing from TPVGV's
-- "Asignar Puntos", frmPuntosMarketingTPV from TPV's): each item with points (PuntosMarketing) and
-- what one unit of it takes from the card (ValorPuntosMarketing).
CREATE VIEW "vFrmArticuloFidelizacion" AS
    SELECT a."IDArticulo", a."DescArticulo", a."PuntosMarketing", a."PuntosMarketing" AS "ValorPuntosMarketing"
      FROM "tbMaestroArticulo" a
     WHERE COALESCE(a."PuntosMarketing", 0) > 0;

-- The items' families as the till's control (TPVCONTROL) picks them (entity FamiliaArticulo).
CREATE VIEW "vCtlCIControlCajaFamiliaArticulo" AS
    SELECT f."IDTipo", f."IDFamilia" AS "IDFamiliaArticulo", f."DescFamilia"
      FROM "tbMaestroFamilia" f;
