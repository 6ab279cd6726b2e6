-- The aliases the program's code opens screens by, the screens of the build that had no
-- program row, and the actions (IAction) no row registered.
--
-- Second rows for a screen already on the menu under another alias, or the only row of a screen
-- that works on what its caller hands it (no menu item), for the administrators' group; ids as
-- standin.seed_program derives them:
--   MNTPROGCOM: 194's purchase programmes (045 MntoOrdenFabricacion and 047 MntoPedidoVenta open a
--     line's origin by IDPrograma; 194 itself opens MNTPROGCOMP);
--   MGOFSDC: 045 MntoOrdenesACrear, the orders to create from the rows 045 MntoGeneraOfDePedido
--     hands it (DtDatosCrear, CambioPrioridad).
INSERT INTO xprogram (idprograma, alias, caption, formcaption, imagen, tipo, assembly, class, url, domain)
SELECT md5('xprogram:' || a.alias)::uuid, a.alias, a.caption, a.caption, NULL, 0, a.assembly, a.class, NULL, NULL
  FROM (VALUES
    ('MNTPROGCOM', 'Programas de Compra', 'Expertis.Application.ERP.ProgramaCompra', 'Cyrinex.Expertis.Application.ERP.ProgramaCompra.MntoProgramaCompra'),
    ('MGOFSDC', 'Órdenes a Crear', 'Expertis.Application.ERP.OrdenFabricacion', 'Cyrinex.Expertis.Application.ERP.OrdenFabricacion.MntoOrdenesACrear')
  ) AS a (alias, caption, assembly, class);
INSERT INTO xgroupprogram (idgrupo, idprograma)
SELECT '90000000-0000-0000-0000-000000000001', md5('xprogram:' || a)::uuid
  FROM unnest(ARRAY['MNTPROGCOM', 'MGOFSDC']) AS a;

-- Screens on the menu of their part, like the part's other screens: 045's components' orders of an
-- order (GENOFCOMP, the alias MntoOrdenFabricacion opens it by with IDOrden and NOrden), the orders'
-- explosion, the OEE calculation and the orders from sales orders; 011's delivery summary (which
-- opens CALSUM), the monthly reports of supplier incidents and internal claims, and the process
-- guidelines (the Pautas screen of the process type).
SELECT standin.seed_program('Producción', 'Órdenes de fabricación', 'GENOFCOMP', 'Generación de O.F. de Componentes',
                            'Expertis.Application.ERP.OrdenFabricacion', 'Cyrinex.Expertis.Application.ERP.OrdenFabricacion.MntoOFsComponentes');
SELECT standin.seed_program('Producción', 'Órdenes de fabricación', 'MEXPLOSIONOF', 'Explosión de Órdenes',
                            'Expertis.Application.ERP.OrdenFabricacion', 'Cyrinex.Expertis.Application.ERP.OrdenFabricacion.MntoExplosionOrdenes');
SELECT standin.seed_program('Producción', 'Órdenes de fabricación', 'CICALCULOOEE', 'Cálculo OEE',
                            'Expertis.Application.ERP.OrdenFabricacion', 'Cyrinex.Expertis.Application.ERP.OrdenFabricacion.CICalculoOEE');
SELECT standin.seed_program('Producción', 'Órdenes de fabricación', 'MGENOFPEDIDO', 'Generación de O.F. desde Pedidos',
                            'Expertis.Application.ERP.OrdenFabricacion', 'Cyrinex.Expertis.Application.ERP.OrdenFabricacion.MntoGeneraOfDePedido');
SELECT standin.seed_program('Calidad y mantenimiento', 'Consultas calidad', 'CIRESENTREGAS', 'Resumen de Entregas',
                            'Expertis.Application.ERP.Calidad', 'Cyrinex.Expertis.Application.ERP.Calidad.CIResumenDeEntregas');
SELECT standin.seed_program('Calidad y mantenimiento', 'Consultas calidad', 'PARTERECHAZOS', 'Parte Mensual de Incidencias de Proveedores',
                            'Expertis.Application.ERP.Calidad', 'Cyrinex.Expertis.Application.ERP.Calidad.ParteRechazos');
SELECT standin.seed_program('Calidad y mantenimiento', 'Consultas calidad', 'PARTEMENSRECL', 'Parte Mensual de Reclamaciones Internas',
                            'Expertis.Application.ERP.Calidad', 'Cyrinex.Expertis.Application.ERP.Calidad.ParteMensualReclamaciones');
SELECT standin.seed_program('Calidad y mantenimiento', 'Calidad', 'CCPAUTAPRO', 'Pautas de Proceso',
                            'Expertis.Application.ERP.Calidad', 'Cyrinex.Expertis.Application.ERP.Calidad.PautaProceso');

-- Actions on the screens whose rows they act on, as the registered ones of their parts are:
-- 029's delivery note XML send (a sales delivery note's IDAlbaran) on the sales delivery notes;
-- 133's Outlook synchronisation of a project's tasks (IDObra) on the projects; 187's DUA invoice
-- link and unlink (a purchase invoice's IDFactura, IDFacturaDUA, Estado, NReferencia) on the
-- purchase invoices' update screen, and its suppliers' identity document check (IDProveedor) on the
-- declared suppliers.
INSERT INTO xaction (idaction, descaction, assembly, class, actionprogramtype, imagen, groupindex, orderingroup)
VALUES (md5('xaction:clsEnviarAlbaranXMLTLR')::uuid, 'Enviar Albarán XML',
        'Expertis.Application.ERP.FactElecCorreo', 'Cyrinex.Expertis.Application.ERP.FactElecCorreo.clsEnviarAlbaranXMLTLR', 0, NULL, 0, 0),
       (md5('xaction:ActionSincronizarTarea')::uuid, 'Sincronizar Tareas con Outlook',
        'Expertis.Application.ERP.GlobalActionsOffice', 'Cyrinex.Expertis.Application.ERP.GlobalActionsOffice.ActionSincronizarTarea', 0, NULL, 0, 0),
       (md5('xaction:AsociarFacturaDUA')::uuid, 'Asociar Factura DUA',
        'Expertis.Application.ERP.ActualizacionesDirectas', 'Cyrinex.Expertis.Application.ERP.ActualizacionesDirectas.AsociarFacturaDUA', 0, NULL, 0, 1),
       (md5('xaction:DesasociarFacturaDUA')::uuid, 'Desasociar Factura DUA',
        'Expertis.Application.ERP.ActualizacionesDirectas', 'Cyrinex.Expertis.Application.ERP.ActualizacionesDirectas.DesasociarFacturaDUA', 0, NULL, 0, 2),
       (md5('xaction:DocumentoIdentificativoProveedor')::uuid, 'Validar Documento Identificativo',
        'Expertis.Application.ERP.ActualizacionesDirectas', 'Cyrinex.Expertis.Application.ERP.ActualizacionesDirectas.DocumentoIdentificativoProveedor', 0, NULL, 0, 0);
INSERT INTO xactionprogram (idaction, idprograma)
VALUES (md5('xaction:clsEnviarAlbaranXMLTLR')::uuid, md5('xprogram:MALB')::uuid),
       (md5('xaction:ActionSincronizarTarea')::uuid, md5('xprogram:MGEO')::uuid),
       (md5('xaction:AsociarFacturaDUA')::uuid, md5('xprogram:CIACTFACTCOMPRA')::uuid),
       (md5('xaction:DesasociarFacturaDUA')::uuid, md5('xprogram:CIACTFACTCOMPRA')::uuid),
       (md5('xaction:DocumentoIdentificativoProveedor')::uuid, md5('xprogram:CIFICHPROV')::uuid);
INSERT INTO xactiongroup (idaction, idgrupo)
SELECT md5('xaction:' || a)::uuid, '90000000-0000-0000-0000-000000000001'
  FROM unnest(ARRAY['clsEnviarAlbaranXMLTLR', 'ActionSincronizarTarea', 'AsociarFacturaDUA', 'DesasociarFacturaDUA',
                    'DocumentoIdentificativoProveedor']) AS a;
