-- System procedures behind the advanced search (088 ApplicationService.GetAdvancedSearchInfo and
-- UpdateAdvancedSearchInfo). Same conventions as 10_login.sql. An entity's fields are the xField
-- rows of its table (xEntity.Tabla = xTable.Tabla) and those that xFieldSearch adds to it; the
-- user's criteria and result fields of an entity are kept in xFilterCriteria and xFilterResult,
-- with their order (0 is neither criterion nor result) and the criterion's operator.

-- The fields the user sees in the entity's search: not hidden from the search (AdvSHidde) nor denied
-- to the user's group (xGroupField, FieldRestriction.DenyRead = 1; an administrators' group sees
-- them all), with their caption in the user's language and their order.
CREATE OR REPLACE FUNCTION getentityvisiblefields(p_user uuid, p_entity uuid, p_language uuid)
RETURNS TABLE ("IDCampo" uuid, "DescCampo" varchar, "Traduccion" varchar, "Orden" integer)
LANGUAGE sql STABLE AS $$
    SELECT f.idcampo, f.desccampo, t.traduccion, f.orden
      FROM xfield f
      JOIN standin.user_login_row(p_user) r ON true
      LEFT JOIN xfieldtraslation t ON t.idcampo = f.idcampo AND t.ididioma = p_language
     WHERE (f.idtabla IN (SELECT tb.idtabla FROM xentity e JOIN xtable tb ON lower(tb.tabla) = lower(e.tabla)
                           WHERE e.identidad = p_entity)
            OR f.idcampo IN (SELECT fs.idcampo FROM xfieldsearch fs WHERE fs.identidad = p_entity))
       AND NOT coalesce(f.advshidde, false)
       AND (r."IsGroupAdmin"
            OR NOT EXISTS (SELECT 1 FROM xgroupfield gf
                            WHERE gf.idgrupo = r."IDGrupo" AND gf.idcampo = f.idcampo
                              AND (coalesce(gf.idseguridad, 0) & 1) <> 0))
     ORDER BY f.orden, f.desccampo
$$;

-- The user's criteria fields of an entity (by name), in their order, with their operator
-- (ASearchFilterOperator; null for none).
CREATE OR REPLACE FUNCTION getusercriteriafields(p_user uuid, p_entity varchar, p_language uuid)
RETURNS TABLE ("IDCampo" uuid, "DescCampo" varchar, "Traduccion" varchar, "Orden" integer,
               "Operador" integer)
LANGUAGE sql STABLE AS $$
    SELECT f.idcampo, f.desccampo, t.traduccion, c.orden, c.operador
      FROM xfiltercriteria c
      JOIN xentity e ON e.identidad = c.identidad
      JOIN xfield f ON f.idcampo = c.idcampo
      LEFT JOIN xfieldtraslation t ON t.idcampo = f.idcampo AND t.ididioma = p_language
     WHERE c.idusuario = p_user AND lower(e.entidad) = lower(p_entity) AND coalesce(c.orden, 0) > 0
     ORDER BY c.orden
$$;

-- The user's result fields of an entity (by name), in their order.
CREATE OR REPLACE FUNCTION getuserresultfields(p_user uuid, p_entity varchar, p_language uuid)
RETURNS TABLE ("IDCampo" uuid, "DescCampo" varchar, "Traduccion" varchar, "Orden" integer)
LANGUAGE sql STABLE AS $$
    SELECT f.idcampo, f.desccampo, t.traduccion, rs.orden
      FROM xfilterresult rs
      JOIN xentity e ON e.identidad = rs.identidad
      JOIN xfield f ON f.idcampo = rs.idcampo
      LEFT JOIN xfieldtraslation t ON t.idcampo = f.idcampo AND t.ididioma = p_language
     WHERE rs.idusuario = p_user AND lower(e.entidad) = lower(p_entity) AND coalesce(rs.orden, 0) > 0
     ORDER BY rs.orden
$$;

-- Fields offered to dynamic filters (AdvSInDynamicFilter): the primary key fields of an entity's
-- table, with that entity, so that a column of the same name in any search is taken as a key of it.
CREATE OR REPLACE FUNCTION getdynamicfilterfieldsinfo()
RETURNS TABLE ("DescCampo" varchar, "Entidad" varchar)
LANGUAGE sql STABLE AS $$
    SELECT f.desccampo, e.entidad
      FROM xfield f
      JOIN xtable tb ON tb.idtabla = f.idtabla
      JOIN xentity e ON lower(e.tabla) = lower(tb.tabla)
     WHERE coalesce(f.advsindynamicfilter, false) AND coalesce(f.esclaveprimaria, false)
$$;

-- The entity's foreign keys: for each relation whose related (child) table is the entity's table,
-- the child column (CampoRel), the entity of the main table (EntidadRel) and its column (Campo).
CREATE OR REPLACE FUNCTION getrelationsinfo(p_entity varchar)
RETURNS TABLE ("CampoRel" varchar, "EntidadRel" varchar, "Campo" varchar)
LANGUAGE sql STABLE AS $$
    SELECT fr.desccampo, ep.entidad, fp.desccampo
      FROM xentity e
      JOIN xtable tr ON lower(tr.tabla) = lower(e.tabla)
      JOIN xrelation r ON r.idtablarel = tr.idtabla
      JOIN xtable tp ON tp.idtabla = r.idtablaprim
      JOIN xentity ep ON lower(ep.tabla) = lower(tp.tabla)
      JOIN xrelationfield rf ON rf.idrel = r.idrel
      JOIN xfield fp ON fp.idcampo = rf.idcolprim
      JOIN xfield fr ON fr.idcampo = rf.idcolrel
     WHERE lower(e.entidad) = lower(p_entity)
     ORDER BY r.idrel, rf.orden
$$;

-- ApplicationService.UpdateAdvancedSearchInfo: the user's fields of an entity are deleted, then
-- written again one by one.
CREATE OR REPLACE FUNCTION deleteadvancedsearchinfo(p_entity uuid, p_user uuid)
RETURNS void
LANGUAGE sql AS $$
    DELETE FROM xfiltercriteria WHERE identidad = p_entity AND idusuario = p_user;
    DELETE FROM xfilterresult WHERE identidad = p_entity AND idusuario = p_user;
$$;

-- One field: a criterion when its filter order is above 0, a result when its result order is.
-- Fields the dictionary does not know (no xField row) are not kept.
CREATE OR REPLACE FUNCTION updateadvancedsearchinfo(p_entity uuid, p_user uuid, p_field uuid,
                                                    p_filter_order integer, p_operator integer,
                                                    p_result_order integer)
RETURNS void
LANGUAGE sql AS $$
    INSERT INTO xfiltercriteria (identidad, idusuario, idcampo, orden, operador)
    SELECT p_entity, p_user, f.idcampo, p_filter_order, p_operator
      FROM xfield f
     WHERE f.idcampo = p_field AND coalesce(p_filter_order, 0) > 0
        ON CONFLICT (identidad, idusuario, idcampo)
        DO UPDATE SET orden = excluded.orden, operador = excluded.operador;
    INSERT INTO xfilterresult (identidad, idcampo, idusuario, orden, operador)
    SELECT p_entity, f.idcampo, p_user, p_result_order, p_operator
      FROM xfield f
     WHERE f.idcampo = p_field AND coalesce(p_result_order, 0) > 0
        ON CONFLICT (identidad, idcampo, idusuario)
        DO UPDATE SET orden = excluded.orden, operador = excluded.operador;
$$;
