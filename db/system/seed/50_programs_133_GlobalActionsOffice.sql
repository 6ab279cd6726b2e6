-- 133 GlobalActionsOffice: the Outlook synchronisation actions. "Sincronizar con Outlook" of the
-- companies' screen (ActionSincronizarCuentas: the dialog chooses the account's or the user's
-- activities and contact persons) and of the visits' query (AccionSincronizarActividad: the
-- selected activity). ActionSincronizarTarea's row is on the projects' screen (044's MGEO,
-- 83_programs_Aliases.sql).
INSERT INTO xaction (idaction, descaction, assembly, class, actionprogramtype, imagen, groupindex, orderingroup)
VALUES (md5('xaction:ActionSincronizarCuentas')::uuid, 'Sincronizar con Outlook',
        'Expertis.Application.ERP.GlobalActionsOffice', 'Cyrinex.Expertis.Application.ERP.GlobalActionsOffice.ActionSincronizarCuentas', 0, NULL, 0, 0),
       (md5('xaction:AccionSincronizarActividad')::uuid, 'Sincronizar con Outlook',
        'Expertis.Application.ERP.GlobalActionsOffice', 'Cyrinex.Expertis.Application.ERP.GlobalActionsOffice.AccionSincronizarActividad', 0, NULL, 0, 0);
INSERT INTO xactionprogram (idaction, idprograma)
VALUES (md5('xaction:ActionSincronizarCuentas')::uuid, md5('xprogram:MNTEMPRESA')::uuid),
       (md5('xaction:AccionSincronizarActividad')::uuid, md5('xprogram:CIVISITAS')::uuid);
INSERT INTO xactiongroup (idaction, idgrupo)
VALUES (md5('xaction:ActionSincronizarCuentas')::uuid, '90000000-0000-0000-0000-000000000001'),
       (md5('xaction:AccionSincronizarActividad')::uuid, '90000000-0000-0000-0000-000000000001');
