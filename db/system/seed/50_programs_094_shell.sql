-- Programs and menu of the Shell's own parts (094 Shell, 095 Expertis.Engine.UI.WinControls, 209
-- Expertis.Engine.UI.CommonClasses). The Shell builds one panel for each area below the menu root
-- (xMenuItem.Type 1), a button bar group for each of its groups (Type 2) and an item for each of
-- the group's programs (094 Main.LoadAreas, from GetUserMenuPrograms); a menu left without programs
-- is dropped (SessionDescriptor.BuildMenu), so an area shows only with a group and a program.
--
-- The program is 209's interactive query form (CIMnto), which ExpertisApp.OpenForm -> CreateForm
-- loads by assembly file and full class name (Tipo 0, a Windows form). 209's grid maintenance form
-- (GridMnto) can't stand as a program of its own: its load asks the advanced search for its entity,
-- which only a screen's designer sets. Later screens add their own files.

INSERT INTO xmenuitem (menuitemid, menuitemdesc, basemenuitemid, type, image, designdescription)
VALUES ('b0940000-0000-0000-0000-000000000001', 'Sistema', NULL, 1, NULL, 'Sistema'),
       ('b0940000-0000-0000-0000-000000000002', 'Mantenimientos', NULL, 2, NULL, 'Mantenimientos');

-- Area below the root, group below the area, both in the root's menu.
INSERT INTO xmenuitemchildren (menuitemid, childmenuitemid, mainmenuitemid, "order", hide)
VALUES ('b0000000-0000-0000-0000-000000000001', 'b0940000-0000-0000-0000-000000000001',
        'b0000000-0000-0000-0000-000000000001', 0, false),
       ('b0940000-0000-0000-0000-000000000001', 'b0940000-0000-0000-0000-000000000002',
        'b0000000-0000-0000-0000-000000000001', 0, false);

INSERT INTO xprogram (idprograma, alias, caption, formcaption, imagen, tipo, assembly, class, url, domain)
VALUES ('f0940000-0000-0000-0000-000000000001', 'CIMNTO', 'Consulta interactiva',
        'Consulta interactiva', NULL, 0, 'Expertis.Engine.UI.CommonClasses.dll',
        'Cyrinex.Expertis.Engine.UI.CIMnto', NULL, NULL);

INSERT INTO xmenuitemprogram (menuitemid, mainmenuitemid, programid, "order", hide)
VALUES ('b0940000-0000-0000-0000-000000000002', 'b0000000-0000-0000-0000-000000000001',
        'f0940000-0000-0000-0000-000000000001', 0, false);

-- The administrators' group may open every program; the row names it for the group all the same.
INSERT INTO xgroupprogram (idgrupo, idprograma)
VALUES ('90000000-0000-0000-0000-000000000001', 'f0940000-0000-0000-0000-000000000001');
