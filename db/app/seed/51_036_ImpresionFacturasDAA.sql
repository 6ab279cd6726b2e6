-- 036 ImpresionFacturasVenta: an invoice of customer V032CLI over a note shipped for export under a
-- DAA, whose excise model 501 MNTPRINTFV's DAA print (BDGDAAALL) prints, and its intra-community
-- twin FV036-2, whose DAA prints model 525.
INSERT INTO tbdaacabecera (iddaa, ndaa, tipoenviodaa)
VALUES ('e7100000-0000-0000-0000-000000036501', 'DAA036-501', 5),
       ('e7100000-0000-0000-0000-000000036525', 'DAA036-525', 4) ON CONFLICT DO NOTHING;
INSERT INTO tbalbaranventacabecera (idalbaran, nalbaran, fechaalbaran, idcliente, cambioa, cambiob, estado, iddaa)
VALUES (360001, 'AV036-1', CURRENT_DATE, 'V032CLI', 1, 1, 0, 'e7100000-0000-0000-0000-000000036501'),
       (360002, 'AV036-2', CURRENT_DATE, 'V032CLI', 1, 1, 0, 'e7100000-0000-0000-0000-000000036525') ON CONFLICT DO NOTHING;
INSERT INTO tbfacturaventacabecera (idfactura, nfactura, fechafactura, idcliente, cambioa, cambiob)
VALUES (360001, 'FV036-1', CURRENT_DATE, 'V032CLI', 1, 1),
       (360002, 'FV036-2', CURRENT_DATE, 'V032CLI', 1, 1) ON CONFLICT DO NOTHING;
INSERT INTO tbfacturaventalinea (idlineafactura, idfactura, idalbaran, descarticulo, cantidad, precio, importe, importea, importeb)
VALUES (360001, 360001, 360001, 'Vino de exportación', 1, 10, 10, 10, 10),
       (360002, 360002, 360002, 'Vino intracomunitario', 1, 10, 10, 10, 10) ON CONFLICT DO NOTHING;
