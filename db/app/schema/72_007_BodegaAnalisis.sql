-- 007 BodegaCampo: the analyses' calendar (BdgAnalisis, BDGAN). A new analysis names its origin in Valor,
-- the vineyard's IDFinca or the observation point's IDObservatorio as the screen gives it (064
-- BdgAnalisisCabecera writes it into IDFinca or IDObservatorio by TipoAnalisis).
ALTER TABLE "tbBdgAnalisisCabecera" ADD COLUMN IF NOT EXISTS "Valor" varchar(50);

-- Each analysis with its origin as text (Valor), which the calendar filters on by the vineyard's Guid as the
-- engine writes one (in capitals; SQL Server compares text regardless of case).
CREATE OR REPLACE VIEW "vCIBdgAnalisisGen" AS
SELECT a."IDAnalisisCabecera", a."NAnalisisCabecera", a."IDAnalisis", a."Fecha", a."TipoAnalisis", a."Estado",
       COALESCE(UPPER(CAST(a."IDFinca" AS varchar(50))), a."IDObservatorio") AS "Valor"
FROM "tbBdgAnalisisCabecera" a;

-- The values of an analysis with each variable's name, kind, unit, list and allowed range (its grid).
CREATE OR REPLACE VIEW "vCIBdgAnalisisVariablesGen" AS
SELECT l."IDAnalisisCabecera", l."IDVariable", v."DescVariable", v."Abreviatura", l."Valor", l."ValorNumerico", l."Orden",
       v."TipoVariable", v."UdMedida", v."Lista", v."Maximo", v."Minimo"
FROM "tbBdgAnalisisLineaValor" l LEFT JOIN "tbBdgVariable" v ON v."IDVariable" = l."IDVariable";

-- The variables of each analysis template, as a new analysis takes them.
CREATE OR REPLACE VIEW "vCIBdgVariablesGen" AS
SELECT av."IDAnalisis", av."IDVariable", v."DescVariable", v."Abreviatura", av."Orden",
       v."TipoVariable", v."UdMedida", v."Lista", v."Maximo", v."Minimo"
FROM "tbBdgAnalisisVariable" av LEFT JOIN "tbBdgVariable" v ON v."IDVariable" = av."IDVariable";

-- A variable's values by date and origin (the vineyard's Guid as .NET writes it), which the calendar's chart draws.
CREATE OR REPLACE VIEW "vCIBdgAnalisisVariablesGenGraf" AS
SELECT a."IDAnalisisCabecera", a."Fecha", a."TipoAnalisis", COALESCE(CAST(a."IDFinca" AS varchar(50)), a."IDObservatorio") AS "ValorOrigen",
       l."IDVariable", l."Valor", l."ValorNumerico"
FROM "tbBdgAnalisisLineaValor" l JOIN "tbBdgAnalisisCabecera" a ON a."IDAnalisisCabecera" = l."IDAnalisisCabecera";
