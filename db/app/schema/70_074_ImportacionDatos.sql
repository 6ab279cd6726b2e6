-- 074 ImportacionDatos: the relations between the database's tables (vTablasRelacionadas, which
-- MigracionDatos.GetRegistroPadreRelacion reads when IMPORDATOS saves the lines of a header it
-- imports): each column of a table (TablaRel, ColRel) that refers to a column of another
-- (TablaPrim, ColPrim), by its place in the relation (Orden), as the stand-in's GetDBRelations
-- reads them from the catalogue; names in their declared case.
CREATE OR REPLACE VIEW "vTablasRelacionadas" AS
    SELECT k.conname AS "Relacion", coalesce(np.name, tp.relname) AS "TablaPrim", coalesce(cp.name, ap.attname) AS "ColPrim",
           coalesce(nr.name, tr.relname) AS "TablaRel", coalesce(cr.name, ar.attname) AS "ColRel", CAST(x.n AS integer) AS "Orden"
      FROM pg_constraint k
      JOIN LATERAL unnest(k.conkey, k.confkey) WITH ORDINALITY AS x(rel, prim, n) ON true
      JOIN pg_class tr ON tr.oid = k.conrelid
      JOIN pg_class tp ON tp.oid = k.confrelid
      JOIN pg_namespace ns ON ns.oid = tr.relnamespace AND ns.nspname = 'public'
      JOIN pg_attribute ar ON ar.attrelid = k.conrelid AND ar.attnum = x.rel
      JOIN pg_attribute ap ON ap.attrelid = k.confrelid AND ap.attnum = x.prim
      LEFT JOIN standin.name_case nr ON nr.lname = tr.relname
      LEFT JOIN standin.name_case np ON np.lname = tp.relname
      LEFT JOIN standin.name_case cr ON cr.lname = ar.attname
      LEFT JOIN standin.name_case cp ON cp.lname = ap.attname
     WHERE k.contype = 'f';
