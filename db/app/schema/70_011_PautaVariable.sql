-- 011 Calidad: the variables of a quality guideline (Pautas, CCPAUTAREC/CCPAUTAFIN "Variables": frmPautaVariable),
-- with their description.
CREATE OR REPLACE VIEW "vCTLCalidadPautaVariable" AS
    SELECT pv."IDPautaCaracteristica", pv."IDPauta", pv."IDCaracteristica", pv."IDVariable", v."DescVariable"
      FROM "tbPautaCalidadVariable" pv
      LEFT JOIN "tbMaestroVariable" v ON v."IDVariable" = pv."IDVariable";
