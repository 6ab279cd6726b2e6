-- 085 Solid's integration and 128's Solid file actions (LeerFicheroSolid.vb): "Leer Fichero Solid"
-- (items, structures, characteristics and documents read from a Solid file and created) on the
-- Solid equivalences' screen, and "Exportar Fichero Solid" (the item's structure written as a Solid
-- file) on the items' query, whose rows are items, as is "Incorporar en Obra" (a project generated
-- from the item, opened in the projects' screen MGEO).
INSERT INTO xaction (idaction, descaction, assembly, class, actionprogramtype, imagen, groupindex, orderingroup)
VALUES (md5('xaction:LeerFicheroSolid')::uuid, 'Leer Fichero Solid',
        'Expertis.Application.ERP.Solid', 'Cyrinex.Expertis.Application.ERP.Solid.LeerFicheroSolid', 0, NULL, 0, 0),
       (md5('xaction:ExportarFicheroSolid')::uuid, 'Exportar Fichero Solid',
        'Expertis.Application.ERP.Solid', 'Cyrinex.Expertis.Application.ERP.Solid.ExportarFicheroSolid', 0, NULL, 0, 1),
       (md5('xaction:IncorporarEnObra')::uuid, 'Incorporar en Obra',
        'Expertis.Application.ERP.Solid', 'Cyrinex.Expertis.Application.ERP.Solid.IncorporarEnObra', 0, NULL, 0, 2);
INSERT INTO xactionprogram (idaction, idprograma)
VALUES (md5('xaction:LeerFicheroSolid')::uuid, md5('xprogram:SLDEQUIVALENCIAS')::uuid),
       (md5('xaction:ExportarFicheroSolid')::uuid, md5('xprogram:CIESTADOARTICULOS')::uuid),
       (md5('xaction:IncorporarEnObra')::uuid, md5('xprogram:CIESTADOARTICULOS')::uuid);
INSERT INTO xactiongroup (idaction, idgrupo)
VALUES (md5('xaction:LeerFicheroSolid')::uuid, '90000000-0000-0000-0000-000000000001'),
       (md5('xaction:ExportarFicheroSolid')::uuid, '90000000-0000-0000-0000-000000000001'),
       (md5('xaction:IncorporarEnObra')::uuid, '90000000-0000-0000-0000-000000000001');
