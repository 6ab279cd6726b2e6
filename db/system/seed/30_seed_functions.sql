-- Functions the screen parts' seed files call (50_programs_NNN_<part>.sql), so that each of them
-- names its entities and programs in one line apiece. Ids are derived from the names, so they stay
-- the same on every load. The administrators' group ('90000000-...-001') gets every program.

-- An entity on its table (xTable, xEntity; the class and assembly file BusinessHelper.CreateBusinessObject
-- loads: the assembly is stored as its file, "X.dll", which AdminData.AddAsynchronousJob also reads) and, when given, the fields the advanced search shows (xField: the key fields first).
CREATE FUNCTION standin.seed_entity(p_entidad varchar, p_tabla varchar, p_clase varchar, p_ensamblado varchar,
                                    p_campodescripcion varchar DEFAULT NULL, p_claves varchar[] DEFAULT '{}',
                                    p_campos varchar[] DEFAULT '{}') RETURNS void
LANGUAGE plpgsql AS $$
DECLARE
    v_tabla uuid;
    v_campo varchar;
    v_orden integer := 0;
BEGIN
    SELECT idtabla INTO v_tabla FROM xtable WHERE lower(tabla) = lower(p_tabla);
    IF v_tabla IS NULL THEN
        v_tabla := md5('xtable:' || p_tabla)::uuid;
        INSERT INTO xtable (idtabla, tabla, comentario) VALUES (v_tabla, p_tabla, p_entidad);
    END IF;
    IF NOT EXISTS (SELECT 1 FROM xentity WHERE lower(entidad) = lower(p_entidad)) THEN
        INSERT INTO xentity (identidad, tabla, entidad, clase, ensamblado, publish, campodescripcion,
                             advsearchautorefresh, logrequired, fedsearch)
        VALUES (md5('xentity:' || p_entidad)::uuid, p_tabla, p_entidad, p_clase,
                CASE WHEN lower(p_ensamblado) LIKE '%.dll' THEN p_ensamblado ELSE p_ensamblado || '.dll' END, false,
                p_campodescripcion, false, false, false);
    END IF;
    FOREACH v_campo IN ARRAY p_claves || p_campos LOOP
        v_orden := v_orden + 1;
        INSERT INTO xfield (idcampo, idtabla, desccampo, orden, comentario, esalias, esclaveprimaria, obligatorio,
                            advshidde, advsindynamicfilter)
        SELECT md5('xfield:' || p_tabla || '.' || v_campo)::uuid, v_tabla, v_campo, v_orden, v_campo, false,
               v_campo = ANY (p_claves), v_campo = ANY (p_claves), false, v_campo = ANY (p_claves)
        WHERE NOT EXISTS (SELECT 1 FROM xfield WHERE idtabla = v_tabla AND lower(desccampo) = lower(v_campo));
    END LOOP;
END $$;

-- A menu item below another (an area, Type 1, below the root; a group, Type 2, below its area),
-- made once; its id.
CREATE FUNCTION standin.seed_menu(p_parent uuid, p_desc varchar, p_type integer) RETURNS uuid
LANGUAGE plpgsql AS $$
DECLARE
    v_root CONSTANT uuid := 'b0000000-0000-0000-0000-000000000001';
    v_id uuid := md5('xmenuitem:' || p_parent || ':' || p_desc)::uuid;
BEGIN
    IF NOT EXISTS (SELECT 1 FROM xmenuitem WHERE menuitemid = v_id) THEN
        INSERT INTO xmenuitem (menuitemid, menuitemdesc, basemenuitemid, type, designdescription)
        VALUES (v_id, p_desc, NULL, p_type, p_desc);
        INSERT INTO xmenuitemchildren (menuitemid, childmenuitemid, mainmenuitemid, "order", hide)
        SELECT p_parent, v_id, v_root, count(*), false FROM xmenuitemchildren WHERE menuitemid = p_parent;
    END IF;
    RETURN v_id;
END $$;

-- A screen program (Tipo 0, a Windows form: its assembly and full class name) in the menu, under
-- area p_area and group p_grupo, for the administrators' group; its id.
CREATE FUNCTION standin.seed_program(p_area varchar, p_grupo varchar, p_alias varchar, p_caption varchar,
                                     p_assembly varchar, p_class varchar) RETURNS uuid
LANGUAGE plpgsql AS $$
DECLARE
    v_root CONSTANT uuid := 'b0000000-0000-0000-0000-000000000001';
    v_group uuid := standin.seed_menu(standin.seed_menu(v_root, p_area, 1), p_grupo, 2);
    v_id uuid := md5('xprogram:' || p_alias)::uuid;
BEGIN
    INSERT INTO xprogram (idprograma, alias, caption, formcaption, imagen, tipo, assembly, class, url, domain)
    VALUES (v_id, p_alias, p_caption, p_caption, NULL, 0, p_assembly, p_class, NULL, NULL);
    INSERT INTO xmenuitemprogram (menuitemid, mainmenuitemid, programid, "order", hide)
    SELECT v_group, v_root, v_id, count(*), false FROM xmenuitemprogram WHERE menuitemid = v_group;
    INSERT INTO xgroupprogram (idgrupo, idprograma) VALUES ('90000000-0000-0000-0000-000000000001', v_id);
    RETURN v_id;
END $$;
