-- System procedures behind the user's menu, programs, security and dictionary (088
-- ApplicationService, 090 SessionDescriptor/ProgramDescriptor). Same conventions as 10_login.sql.

-- Menu the user works with: the first set among the user's database, the user, its group, the
-- database and the enterprise.
CREATE OR REPLACE FUNCTION standin.user_menu(p_user uuid) RETURNS uuid
LANGUAGE sql STABLE AS $$ SELECT "IDMenu" FROM standin.user_login_row(p_user) $$;

-- Programs the user may open: every program for an administrators' group, else its group's.
CREATE OR REPLACE FUNCTION standin.user_programs(p_user uuid)
RETURNS TABLE (idprograma uuid)
LANGUAGE sql STABLE AS $$
    SELECT p.idprograma FROM xprogram p, standin.user_login_row(p_user) r
     WHERE r."IsGroupAdmin"
        OR EXISTS (SELECT 1 FROM xgroupprogram gp WHERE gp.idgrupo = r."IDGrupo" AND gp.idprograma = p.idprograma)
$$;

-- AdminData.GetUserMenuPrograms: three result sets, read by SessionDescriptor.
--   0 the menu tree: ID (1 = the root, a parent before its children), parent, Type (0 menu ..
--     4 program), menudesc, order, image, menuid (the program of a Type 4 row);
--   1 the programs the user may open (SessionDescriptor's Program(DataRow));
--   2 favourite and last used programs (UserSpecialProgram(DataRow)).
CREATE OR REPLACE FUNCTION getusermenuprograms(p_user uuid)
RETURNS SETOF refcursor
LANGUAGE plpgsql AS $$
DECLARE
    c_menu refcursor;
    c_programs refcursor;
    c_special refcursor;
    v_language uuid;
BEGIN
    SELECT "IDIdioma" INTO v_language FROM standin.user_login_row(p_user);

    OPEN c_menu FOR
    WITH RECURSIVE tree (itemid, type, menudesc, image, ord, path, depth) AS (
        SELECT m.menuitemid, m.type, coalesce(t.traslation, m.menuitemdesc), m.image, 0,
               ARRAY[]::text[], 0
          FROM xmenuitem m
          LEFT JOIN xmenuitemtraslation t ON t.menuitemid = m.menuitemid AND t.languageid = v_language
         WHERE m.menuitemid = standin.user_menu(p_user)
        UNION ALL
        SELECT c.childmenuitemid, m.type, coalesce(t.traslation, m.menuitemdesc), m.image,
               coalesce(c."order", 0),
               tree.path || ARRAY[lpad(coalesce(c."order", 0)::text, 8, '0'), '0', c.childmenuitemid::text],
               tree.depth + 1
          FROM tree
          JOIN xmenuitemchildren c ON c.menuitemid = tree.itemid
                                  AND c.mainmenuitemid = standin.user_menu(p_user)
                                  AND NOT coalesce(c.hide, false)
          JOIN xmenuitem m ON m.menuitemid = c.childmenuitemid
          LEFT JOIN xmenuitemtraslation t ON t.menuitemid = m.menuitemid AND t.languageid = v_language
         WHERE tree.depth < 32 AND tree.type <> 4
    ),
    nodes AS (
        SELECT itemid, type, menudesc, image, ord, path, NULL::uuid AS programid FROM tree
        UNION ALL
        SELECT p.programid, 4, coalesce(pt.traduccion, pr.caption), pr.imagen, coalesce(p."order", 0),
               tree.path || ARRAY[lpad(coalesce(p."order", 0)::text, 8, '0'), '1', p.programid::text],
               p.programid
          FROM tree
          JOIN xmenuitemprogram p ON p.menuitemid = tree.itemid
                                 AND p.mainmenuitemid = standin.user_menu(p_user)
                                 AND NOT coalesce(p.hide, false)
          JOIN xprogram pr ON pr.idprograma = p.programid
          LEFT JOIN xprogramtraslation pt ON pt.idprograma = pr.idprograma AND pt.ididioma = v_language
    ),
    numbered AS (
        SELECT n.*, row_number() OVER (ORDER BY n.path)::integer AS id FROM nodes n
    )
    SELECT n.id AS "ID",
           (SELECT p.id FROM numbered p
             WHERE p.type <> 4 AND p.path = n.path[1:greatest(array_length(n.path, 1), 3) - 3]
               AND array_length(n.path, 1) > 0) AS "parent",
           n.type AS "Type", n.menudesc::varchar AS "menudesc", n.ord AS "order",
           n.image::varchar AS "image", n.programid AS "menuid"
      FROM numbered n
     ORDER BY n.id;
    RETURN NEXT c_menu;

    OPEN c_programs FOR
    SELECT p.idprograma AS "IdPrograma", p.alias AS "Alias",
           coalesce(t.traduccion, p.caption) AS "Caption",
           coalesce(t.traduccionform, p.formcaption) AS "FormCaption",
           p.imagen AS "Imagen", coalesce(p.tipo, 0) AS "Tipo", p.assembly AS "Assembly",
           p.class AS "Class", p.url AS "Url", p.domain AS "Domain"
      FROM xprogram p
      JOIN standin.user_programs(p_user) u ON u.idprograma = p.idprograma
      LEFT JOIN xprogramtraslation t ON t.idprograma = p.idprograma AND t.ididioma = v_language;
    RETURN NEXT c_programs;

    OPEN c_special FOR
    SELECT coalesce(f.idprograma, l.idprograma) AS "IdPrograma",
           (f.idprograma IS NOT NULL) AS "Favorite",
           (l.idprograma IS NOT NULL) AS "LastUsed",
           l.fecha AS "Fecha"
      FROM (SELECT idprograma FROM xprogramfavorite WHERE idusuario = p_user) f
      FULL JOIN (SELECT idprograma, fecha FROM xprogramlastused WHERE idusuario = p_user) l
             ON l.idprograma = f.idprograma
     ORDER BY l.fecha DESC NULLS LAST;
    RETURN NEXT c_special;
END
$$;

CREATE OR REPLACE FUNCTION addprogramtofavorite(p_program uuid, p_user uuid)
RETURNS void
LANGUAGE sql AS $$
    INSERT INTO xprogramfavorite (idprograma, idusuario) VALUES (p_program, p_user)
        ON CONFLICT DO NOTHING
$$;

CREATE OR REPLACE FUNCTION deleteprogramfromfavorite(p_program uuid, p_user uuid)
RETURNS void
LANGUAGE sql AS $$
    DELETE FROM xprogramfavorite WHERE idprograma = p_program AND idusuario = p_user
$$;

-- AdminData.UpdateLastUsedPrograms.
CREATE OR REPLACE FUNCTION deletelastusedprograms(p_user uuid)
RETURNS void
LANGUAGE sql AS $$
    DELETE FROM xprogramlastused WHERE idusuario = p_user
$$;

CREATE OR REPLACE FUNCTION addlastusedprogram(p_user uuid, p_program uuid, p_date timestamp)
RETURNS void
LANGUAGE sql AS $$
    INSERT INTO xprogramlastused (idprograma, idusuario, fecha) VALUES (p_program, p_user, p_date)
        ON CONFLICT (idprograma, idusuario) DO UPDATE SET fecha = excluded.fecha
$$;

-- ApplicationService.GetEntityProgram: the program that maintains each entity.
CREATE OR REPLACE FUNCTION getentityprogram()
RETURNS TABLE ("Entidad" varchar, "IdPrograma" uuid)
LANGUAGE sql STABLE AS $$
    SELECT e.entidad, p.idprograma
      FROM xentity e
      JOIN xprogram p ON p.idprograma::text = lower(e.idprograma) OR lower(p.alias) = lower(e.idprograma)
     WHERE e.idprograma IS NOT NULL AND e.idprograma <> ''
$$;

-- ApplicationService.GetEntitySecurity: restrictions of the user's group on entities.
CREATE OR REPLACE FUNCTION getentitysecurity(p_user uuid)
RETURNS TABLE ("Entidad" varchar, "Restriccion" integer)
LANGUAGE sql STABLE AS $$
    SELECT e.entidad, coalesce(ge.restriccion, 0)
      FROM standin.user_login_row(p_user) r
      JOIN xgroupentity ge ON ge.idgrupo = r."IDGrupo"
      JOIN xentity e ON e.identidad = ge.identidad
$$;

-- ApplicationService.GetEntitySecurity: restrictions of the user's group on fields.
CREATE OR REPLACE FUNCTION getfieldsecurity(p_user uuid)
RETURNS TABLE ("Entidad" varchar, "DescCampo" varchar, "IDSeguridad" integer)
LANGUAGE sql STABLE AS $$
    SELECT e.entidad, f.desccampo, coalesce(gf.idseguridad, 0)
      FROM standin.user_login_row(p_user) r
      JOIN xgroupfield gf ON gf.idgrupo = r."IDGrupo"
      JOIN xfield f ON f.idcampo = gf.idcampo
      JOIN xtable t ON t.idtabla = f.idtabla
      JOIN xentity e ON lower(e.tabla) = lower(t.tabla)
$$;

-- ApplicationService.GetDictionary: design texts and their translation.
CREATE OR REPLACE FUNCTION getdictionary(p_language uuid)
RETURNS TABLE ("Domain" varchar, "Text" varchar, "Traduccion" varchar)
LANGUAGE sql STABLE AS $$
    SELECT t.domain, t.text, tt.traduccion
      FROM xtext t
      JOIN xtexttraslation tt ON tt.idtext = t.idtext AND tt.ididioma = p_language
     WHERE tt.traduccion IS NOT NULL
$$;

-- ApplicationService.GetProgramActions (ActionInfo(DataRow)): actions of a program that the user's
-- group may use; associate_to is the program's kind (AssociateActionTo).
CREATE OR REPLACE FUNCTION getprogramaction(p_program uuid, p_user uuid, p_language uuid, p_associate_to integer)
RETURNS TABLE ("IDAction" uuid, "Traduccion" varchar, "Imagen" varchar, "Assembly" varchar,
               "Class" varchar, "GroupIndex" integer, "OrderInGroup" integer)
LANGUAGE sql STABLE AS $$
    SELECT a.idaction, coalesce(t.traduccion, a.descaction), a.imagen, a.assembly, a.class,
           coalesce(a.groupindex, 0), coalesce(a.orderingroup, 0)
      FROM xaction a
      JOIN standin.user_login_row(p_user) r ON true
      LEFT JOIN xactiontraslation t ON t.idaction = a.idaction AND t.ididioma = p_language
     WHERE (a.actionprogramtype = 1
            OR (a.actionprogramtype = p_associate_to AND p_associate_to <> 0)
            OR EXISTS (SELECT 1 FROM xactionprogram ap WHERE ap.idaction = a.idaction AND ap.idprograma = p_program))
       AND (r."IsGroupAdmin"
            OR EXISTS (SELECT 1 FROM xactiongroup ag WHERE ag.idaction = a.idaction AND ag.idgrupo = r."IDGrupo"))
     ORDER BY 6, 7
$$;

-- ApplicationService.GetUserReports (ReportInfo(DataRow)): reports of a program that the user's
-- group may print.
CREATE OR REPLACE FUNCTION getuserreport(p_user uuid, p_program uuid, p_language uuid)
RETURNS TABLE ("IDInforme" uuid, "Alias" varchar, "Traduccion" varchar, "DescInforme" varchar,
               "NombInforme" varchar, "IDTipoInforme" integer, "Impresora" varchar,
               "LinkField" varchar, "Entidad" varchar, "Predeterminado" boolean, "Order" integer)
LANGUAGE sql STABLE AS $$
    SELECT i.idinforme, i.alias, t.traduccion, i.descinforme, i.nombinforme, i.idtipoinforme,
           i.impresora, i.linkfield, e.entidad, coalesce(pr.predeterminado, false), pr."order"
      FROM xprogramreport pr
      JOIN xreport i ON i.idinforme = pr.idinforme
      JOIN standin.user_login_row(p_user) r ON true
      LEFT JOIN xreporttraslation t ON t.idinforme = i.idinforme AND t.ididioma = p_language
      LEFT JOIN xentity e ON e.identidad = i.identidad
     WHERE pr.idprograma = p_program
       AND (r."IsGroupAdmin"
            OR EXISTS (SELECT 1 FROM xgroupreport gr WHERE gr.idinforme = i.idinforme AND gr.idgrupo = r."IDGrupo"))
     ORDER BY pr."order"
$$;

-- ApplicationService.GetReportInfo: one report by its alias.
CREATE OR REPLACE FUNCTION getreport(p_alias varchar, p_user uuid)
RETURNS TABLE ("IDInforme" uuid, "Alias" varchar, "Traduccion" varchar, "DescInforme" varchar,
               "NombInforme" varchar, "IDTipoInforme" integer, "Impresora" varchar,
               "LinkField" varchar, "Entidad" varchar)
LANGUAGE sql STABLE AS $$
    SELECT i.idinforme, i.alias, t.traduccion, i.descinforme, i.nombinforme, i.idtipoinforme,
           i.impresora, i.linkfield, e.entidad
      FROM xreport i
      JOIN standin.user_login_row(p_user) r ON true
      LEFT JOIN xreporttraslation t ON t.idinforme = i.idinforme AND t.ididioma = r."IDIdioma"
      LEFT JOIN xentity e ON e.identidad = i.identidad
     WHERE lower(i.alias) = lower(p_alias)
$$;

-- ApplicationService.GetManagerLayouts (ProgramDescriptor): grid layouts of a program.
CREATE OR REPLACE FUNCTION getmanagerlayout(p_program uuid, p_language uuid)
RETURNS TABLE ("IDLayout" uuid, "Grid" varchar, "LayoutName" varchar, "Traduccion" varchar)
LANGUAGE sql STABLE AS $$
    SELECT l.idlayout, l.grid, l.layoutname, coalesce(t.traduccion, l.layoutname)
      FROM xmanagerlayout l
      LEFT JOIN xmanagerlayouttraslation t ON t.idlayout = l.idlayout AND t.ididioma = p_language
     WHERE l.idprograma = p_program
$$;

-- BusinessHelper.DeleteRelatedEntities: relations whose main table is the entity's table, one row
-- per column pair; Borrar 1 deletes in cascade, 0 forbids the delete.
CREATE OR REPLACE FUNCTION getentityrelations(p_entity varchar)
RETURNS TABLE ("IDRel" uuid, "Tabla" varchar, "ColPrim" varchar, "ColRel" varchar, "Borrar" integer,
               "Orden" integer)
LANGUAGE sql STABLE AS $$
    SELECT r.idrel, tr.tabla, fp.desccampo, fr.desccampo, CASE WHEN r.borrar THEN 1 ELSE 0 END, rf.orden
      FROM xentity e
      JOIN xtable tp ON lower(tp.tabla) = lower(e.tabla)
      JOIN xrelation r ON r.idtablaprim = tp.idtabla
      JOIN xtable tr ON tr.idtabla = r.idtablarel
      JOIN xrelationfield rf ON rf.idrel = r.idrel
      JOIN xfield fp ON fp.idcampo = rf.idcolprim
      JOIN xfield fr ON fr.idcampo = rf.idcolrel
     WHERE lower(e.entidad) = lower(p_entity)
     ORDER BY r.idrel, rf.orden
$$;

-- DataEngine.LogEntityAccess: entity, session, time, program, database, record, rows, mode.
CREATE OR REPLACE FUNCTION logentityaccess(p_entity varchar, p_session uuid, p_time timestamp,
                                           p_program uuid, p_database uuid, p_row varchar,
                                           p_rows integer, p_mode integer)
RETURNS void
LANGUAGE sql AS $$
    INSERT INTO xentityaccesslog (entity, sessionid, "timestamp", programid, databaseid, rowid, status, mode)
    VALUES (p_entity, p_session, p_time, p_program, p_database, p_row, p_rows, p_mode)
$$;
