-- 007 BodegaCampo, the deposits' analyses (BdgAnalisisDeposito): the wines each deposit holds, with their
-- lot and filling date, to which 064's BdgVinoAnalisis.CrearVinoAnalisisDeposito makes each row's analysis.
CREATE OR REPLACE VIEW "vBdgAnalisisDepositoVino" AS
SELECT dv."IDDeposito", dv."IDVino", v."Lote", v."Fecha"
FROM "tbBdgDepositoVino" dv JOIN "tbBdgVino" v ON v."IDVino" = dv."IDVino";
