-- 029 FactElecCorreo: the electronic invoices' query (CIFactElect: PDF and Facturae files not yet
-- signed, pending to be sent and sent) and the mail accounts (MntoCorreos), under Ventas > Facturas
-- electrónicas; the actions that generate (sign, mail) an invoice's electronic file (036's invoice
-- printing screen runs it on the invoices it lists), delete it (sales invoices) and the electronic
-- invoicing settings.
SELECT standin.seed_program('Ventas', 'Facturas electrónicas', 'CIFACTELEC', 'Facturas electrónicas', 'Expertis.Application.ERP.FactElecCorreo',
                            'Cyrinex.Expertis.Application.ERP.FactElecCorreo.CIFactElect');
SELECT standin.seed_program('Ventas', 'Facturas electrónicas', 'MNTCORREOS', 'Cuentas de correo', 'Expertis.Application.ERP.FactElecCorreo',
                            'Cyrinex.Expertis.Application.ERP.FactElecCorreo.MntoCorreos');
INSERT INTO xaction (idaction, descaction, assembly, class, actionprogramtype, imagen, groupindex, orderingroup)
VALUES (md5('xaction:AccionFacturaElectronica')::uuid, 'Generar Factura Electrónica',
        'Expertis.Application.ERP.FactElecCorreo', 'Cyrinex.Expertis.Application.ERP.FactElecCorreo.AccionFacturaElectronica', 0, NULL, 0, 0),
       (md5('xaction:AccionFacturaElectronicaEliminar')::uuid, 'Eliminar Factura Electrónica',
        'Expertis.Application.ERP.FactElecCorreo', 'Cyrinex.Expertis.Application.ERP.FactElecCorreo.AccionFacturaElectronicaEliminar', 0, NULL, 0, 1),
       (md5('xaction:AccionFacturaElectronicaConfiguracion')::uuid, 'Configuración Factura Electrónica',
        'Expertis.Application.ERP.FactElecCorreo', 'Cyrinex.Expertis.Application.ERP.FactElecCorreo.AccionFacturaElectronicaConfiguracion', 0, NULL, 0, 2);
INSERT INTO xactionprogram (idaction, idprograma)
VALUES (md5('xaction:AccionFacturaElectronicaEliminar')::uuid, md5('xprogram:MFACTV')::uuid),
       (md5('xaction:AccionFacturaElectronicaConfiguracion')::uuid, md5('xprogram:MFACTV')::uuid),
       (md5('xaction:AccionFacturaElectronicaConfiguracion')::uuid, md5('xprogram:CIFACTELEC')::uuid);
INSERT INTO xactiongroup (idaction, idgrupo)
VALUES (md5('xaction:AccionFacturaElectronica')::uuid, '90000000-0000-0000-0000-000000000001'),
       (md5('xaction:AccionFacturaElectronicaEliminar')::uuid, '90000000-0000-0000-0000-000000000001'),
       (md5('xaction:AccionFacturaElectronicaConfiguracion')::uuid, '90000000-0000-0000-0000-000000000001');
-- The electronic invoice's report (IFVELEC, the one FrmSelFactElec offers by default): the sales
-- invoice given its row through an auxiliary table linked by IDFactura; listed among the sales
-- invoices' reports.
INSERT INTO xreport (idinforme, alias, descinforme, nombinforme, idtipoinforme, linkfield)
SELECT md5('xreport:IFVELEC')::uuid, 'IFVELEC', 'Factura electrónica', 'IFVELEC.rpt', 4, 'IDFactura'
 WHERE NOT EXISTS (SELECT 1 FROM xreport x WHERE lower(x.alias) = 'ifvelec');
INSERT INTO xprogramreport (idprograma, idinforme, predeterminado, "order")
VALUES (md5('xprogram:MFACTV')::uuid, md5('xreport:IFVELEC')::uuid, false, 90);
