-- 113 ImpresionAlbaranVenta: printing and mailing of sales delivery notes (MntoPrintAV) under
-- Ventas > Albaranes; the reports it prints (priced AV, unpriced AVNOVAL) and the note states its
-- grid shows.
SELECT standin.seed_program('Ventas', 'Albaranes', 'IMPALBV', 'Impresión de Albaranes de Venta',
                            'Expertis.Application.ERP.ImpresionAlbaranVenta',
                            'Cyrinex.Expertis.Application.ERP.ImpresionAlbaranVenta.MntoPrintAV');
INSERT INTO xreport (idinforme, alias, descinforme, nombinforme, idtipoinforme)
SELECT md5('xreport:' || r.alias)::uuid, r.alias, r.descr, r.alias || '.rpt', 4
  FROM (VALUES ('AV', 'Albarán de venta valorado'),
               ('AVNOVAL', 'Albarán de venta sin valorar')) AS r (alias, descr)
 WHERE NOT EXISTS (SELECT 1 FROM xreport x WHERE lower(x.alias) = lower(r.alias));
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enumavcEstadoFactura', 'avcNoFacturado', 0), ('enumavcEstadoFactura', 'avcParcFacturado', 1),
       ('enumavcEstadoFactura', 'avcFacturado', 2), ('enumavcEstadoFactura', 'avcNoFacturable', 3)
ON CONFLICT DO NOTHING;
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
VALUES ('enumavcEstadoFactura', 'avcNoFacturado', 'a0000000-0000-0000-0000-000000000001', 'No Facturado'),
       ('enumavcEstadoFactura', 'avcParcFacturado', 'a0000000-0000-0000-0000-000000000001', 'Parcialmente Facturado'),
       ('enumavcEstadoFactura', 'avcFacturado', 'a0000000-0000-0000-0000-000000000001', 'Facturado'),
       ('enumavcEstadoFactura', 'avcNoFacturable', 'a0000000-0000-0000-0000-000000000001', 'No Facturable')
ON CONFLICT DO NOTHING;
-- Its print command lists the notes' reports, printed for the ticked notes through the auxiliary table.
INSERT INTO xprogramreport (idprograma, idinforme, predeterminado, "order")
VALUES (md5('xprogram:IMPALBV')::uuid, md5('xreport:AV')::uuid, false, 1),
       (md5('xprogram:IMPALBV')::uuid, md5('xreport:AVNOVAL')::uuid, false, 2) ON CONFLICT DO NOTHING;
