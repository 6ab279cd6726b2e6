-- 005 Bodega: the lots without a barrel (CILotesSinBarrica). A wine standing in a barrel deposit
-- (TipoDeposito 1) names its barrel (tbBdgVino.IDBarrica); its lot is brought up to the barrel's code.
ALTER TABLE "tbBdgVino" ADD COLUMN IF NOT EXISTS "IDBarrica" varchar(25);

-- The wines of barrel deposits with their deposit, barrel, item, lot, quantity held now (0: historic) and
-- whether the lot is already the barrel's code.
CREATE OR REPLACE VIEW "vBdgLotesSinBarrica" AS
    SELECT v."IDVino", v."IDDeposito", d."DescDeposito", v."IDBarrica", v."IDArticulo", a."DescArticulo", v."Lote",
           v."IDAlmacen", v."Fecha", coalesce(v."Lote" = v."IDBarrica", false) AS "LoteActualizado",
           coalesce((SELECT sum(dv."Cantidad") FROM "tbBdgDepositoVino" dv WHERE dv."IDVino" = v."IDVino"), 0) AS "Cantidad"
      FROM "tbBdgVino" v
      JOIN "tbBdgDeposito" d ON d."IDDeposito" = v."IDDeposito"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = v."IDArticulo"
     WHERE d."TipoDeposito" = 1;
