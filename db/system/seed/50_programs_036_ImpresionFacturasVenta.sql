-- 036 ImpresionFacturasVenta: the sales invoices' printing and electronic issue (MntoPrintFV,
-- alias MNTPRINTFV), under Ventas > Facturas; its view's entity is FacturaVentaCabecera.
SELECT standin.seed_program('Ventas', 'Facturas', 'MNTPRINTFV', 'Impresión de Facturas', 'Expertis.Application.ERP.ImpresionFacturasVenta',
                            'Cyrinex.Expertis.Application.ERP.ImpresionFacturasVenta.MntoPrintFV');
-- Its print command lists the electronic invoice's report (029), printed for the ticked invoices
-- through the auxiliary table.
INSERT INTO xprogramreport (idprograma, idinforme, predeterminado, "order")
VALUES (md5('xprogram:MNTPRINTFV')::uuid, md5('xreport:IFVELEC')::uuid, false, 90) ON CONFLICT DO NOTHING;
