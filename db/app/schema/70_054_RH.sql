-- 054 RH: views the human resources screens read by name.

-- The evaluation groupings a company uses (MntoEvaluaciones, one tab each), in the company's order
-- (tbRHEvalAgrupEmpresa.Orden), with what each tab shows: the company's MostrarDetalle and
-- MostrarValoracion (MntoEvalAgrupEmpresa) and the grouping's other flags (MntoEvalAgrup).
CREATE VIEW "vRHEvalAgrup" AS
    SELECT e."IDEmpresa", a."IDEvalAgrup", a."DescEvalAgrup", e."Orden", e."MostrarDetalle", e."MostrarValoracion",
           a."MostrarMarca", a."MostrarTexto1", a."MostrarTexto2", a."MostrarAgrupacion1", a."MostrarAgrupacion2",
           a."MostrarAgrupacion3", a."MostrarSugerencias"
      FROM "tbRHEvalAgrupEmpresa" e
      JOIN "tbRHEvalAgrup" a ON a."IDEvalAgrup" = e."IDEvalAgrup";

-- The notices of an employee's sick leaves as MntoIT's calendar paints them (its DateFieldName
-- FechaParte, AttributeTypeFieldName IDTipoParte, DayTypeFieldName IDTipoDia: 0, a normal day),
-- filtered by the leave's dates.
CREATE VIEW "vMntoRHCalendarioPartes" AS
    SELECT i."IDOperario", i."IDOperarioIT", i."IDTipoIT", i."FechaInicioIT", i."FechaFinIT",
           d."IDOperarioITDetalle", d."FechaParte", d."IDTipoParte", d."NumParte", 0 AS "IDTipoDia"
      FROM "tbRHOperarioITDetalle" d
      JOIN "tbRHOperarioIT" i ON i."IDOperarioIT" = d."IDOperarioIT";

-- An employee's open sick leave with its substitute (MntoIT, on closing it) and the substitutes of
-- that substitute, down the chain, as a list separated by commas (SustitutosDelSustituto): each of
-- them absent (an open sick leave, a leave of absence in force) with the substitute a substitution
-- contract set on it (ProcesoGeneracionContrato.TratarSustitucion).
CREATE VIEW "vRHGetOperariosSustitutosDelSustitutoIT" AS
    WITH RECURSIVE ausencias ("IDOperario", "IDOperarioSustituto") AS (
        SELECT "IDOperario", "IDOperarioSustituto" FROM "tbRHOperarioIT" WHERE "Abierta" AND "IDOperarioSustituto" IS NOT NULL
        UNION
        SELECT "IDOperario", "IDOperarioSustituto" FROM "tbRHOperarioExcedencia" WHERE "Vigente" AND "IDOperarioSustituto" IS NOT NULL),
    cadena ("IDOperarioIT", "IDSustituto", "Nivel") AS (
        SELECT i."IDOperarioIT", a."IDOperarioSustituto", 1
          FROM "tbRHOperarioIT" i JOIN ausencias a ON a."IDOperario" = i."IDOperarioSustituto"
         WHERE i."Abierta"
        UNION ALL
        SELECT c."IDOperarioIT", a."IDOperarioSustituto", c."Nivel" + 1
          FROM cadena c JOIN ausencias a ON a."IDOperario" = c."IDSustituto"
         WHERE c."Nivel" < 20)
    SELECT i."IDOperario", i."IDOperarioIT", i."IDOperarioSustituto",
           (SELECT string_agg(c."IDSustituto", ',' ORDER BY c."Nivel") FROM cadena c
             WHERE c."IDOperarioIT" = i."IDOperarioIT") AS "SustitutosDelSustituto"
      FROM "tbRHOperarioIT" i
     WHERE i."Abierta" AND i."IDOperarioSustituto" IS NOT NULL;

-- The same for an employee's leave of absence in force (MntoExcedencia, on returning from it).
CREATE VIEW "vRHGetOperariosSustitutosDelSustitutoExcedencia" AS
    WITH RECURSIVE ausencias ("IDOperario", "IDOperarioSustituto") AS (
        SELECT "IDOperario", "IDOperarioSustituto" FROM "tbRHOperarioIT" WHERE "Abierta" AND "IDOperarioSustituto" IS NOT NULL
        UNION
        SELECT "IDOperario", "IDOperarioSustituto" FROM "tbRHOperarioExcedencia" WHERE "Vigente" AND "IDOperarioSustituto" IS NOT NULL),
    cadena ("IDOpExcedencia", "IDSustituto", "Nivel") AS (
        SELECT x."IDOpExcedencia", a."IDOperarioSustituto", 1
          FROM "tbRHOperarioExcedencia" x JOIN ausencias a ON a."IDOperario" = x."IDOperarioSustituto"
         WHERE x."Vigente"
        UNION ALL
        SELECT c."IDOpExcedencia", a."IDOperarioSustituto", c."Nivel" + 1
          FROM cadena c JOIN ausencias a ON a."IDOperario" = c."IDSustituto"
         WHERE c."Nivel" < 20)
    SELECT x."IDOperario", x."IDOpExcedencia", x."IDOperarioSustituto",
           (SELECT string_agg(c."IDSustituto", ',' ORDER BY c."Nivel") FROM cadena c
             WHERE c."IDOpExcedencia" = x."IDOpExcedencia") AS "SustitutosDelSustituto"
      FROM "tbRHOperarioExcedencia" x
     WHERE x."Vigente" AND x."IDOperarioSustituto" IS NOT NULL;
