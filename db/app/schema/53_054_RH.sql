-- 054 RH: the company of a category (as a trade has it, 51_054_RH.sql): the employee file offers the
-- contract's category, as its history grid does, among those of the contract's company or of none.
ALTER TABLE "tbMaestroCategoria" ADD COLUMN IF NOT EXISTS "IDEmpresa" varchar(25);

-- The studies of an academic level (MntoNivelAcademico shows those of the level chosen; the employee
-- file's studies grid offers those of the row's level): their level.
ALTER TABLE "tbRHNivelEstudio" ADD COLUMN IF NOT EXISTS "IDNivelAcademico" varchar(25);
CREATE OR REPLACE VIEW "vRHMntoNivelEstudios" AS
    SELECT t.*
      FROM "tbRHNivelEstudio" t;
