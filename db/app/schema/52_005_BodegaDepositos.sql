-- 005 Bodega: the deposits by building (BdgCIDepositosNave). A deposit of barrels keeps how its
-- stack stands (Disposicion, enum DiposicionBarrica) and which way the barrels face (Orientacion,
-- enum OrientacionBarrica); the query lists each deposit with its building.
ALTER TABLE "tbBdgDeposito" ADD COLUMN IF NOT EXISTS "Disposicion" integer;
ALTER TABLE "tbBdgDeposito" ADD COLUMN IF NOT EXISTS "Orientacion" integer;

CREATE OR REPLACE VIEW "vBdgCIDepositosNave" AS
    SELECT d."IDDeposito", d."DescDeposito", d."TipoDeposito", d."Capacidad", d."Disposicion", d."Orientacion",
           d."IDNave", n."DescNave"
      FROM "tbBdgDeposito" d
      LEFT JOIN "tbBdgNave" n ON n."IDNave" = d."IDNave";
