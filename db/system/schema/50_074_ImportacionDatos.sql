-- 074 ImportacionDatos: the fields of a table (TablaRel, ColumRel) that refer to another's
-- (TablaPrim, ColumPrim), from the system's relations between tables (xRelation, xRelationField).
CREATE VIEW "vCamposRelacionados" AS
    SELECT tr."Tabla" AS "TablaRel", fr."DescCampo" AS "ColumRel", tp."Tabla" AS "TablaPrim", fp."DescCampo" AS "ColumPrim"
      FROM "xRelation" r
      JOIN "xRelationField" rf ON rf."IDRel" = r."IDRel"
      JOIN "xTable" tr ON tr."IdTabla" = r."IDTablaRel"
      JOIN "xTable" tp ON tp."IdTabla" = r."IDTablaPrim"
      JOIN "xField" fr ON fr."IDCampo" = rf."IDColRel"
      JOIN "xField" fp ON fp."IDCampo" = rf."IDColPrim";
