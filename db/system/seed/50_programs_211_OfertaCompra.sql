-- 211 OfertaCompra: the purchase offer screen and the offers query, under Compras > Ofertas; the
-- offer states and origins their combos list.
SELECT standin.seed_program('Compras', 'Ofertas', 'MNTOOFCOMP', 'Ofertas de Compra', 'Expertis.Application.ERP.OfertaCompra',
                            'Cyrinex.Expertis.Application.ERP.OfertaCompra.MntoOfertaCompra');
SELECT standin.seed_program('Compras', 'Ofertas', 'CONSOFCOMP', 'Consulta de Ofertas de Compra', 'Expertis.Application.ERP.OfertaCompra',
                            'Cyrinex.Expertis.Application.ERP.OfertaCompra.ConsOfertasCompra');
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enumOfertaCabecera', 'Pendiente', 0), ('enumOfertaCabecera', 'Confirmada', 1),
       ('enumOfertaCabecera', 'Adjudicada', 2), ('enumOfertaCabecera', 'Cerrada', 3),
       ('enumofOrigen', 'orManual', 0), ('enumofOrigen', 'orSolicitud', 1),
       ('enumofOrigen', 'orObras', 2), ('enumofOrigen', 'orMantenimiento', 3)
ON CONFLICT DO NOTHING;
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
VALUES ('enumOfertaCabecera', 'Pendiente', 'a0000000-0000-0000-0000-000000000001', 'En curso'),
       ('enumOfertaCabecera', 'Confirmada', 'a0000000-0000-0000-0000-000000000001', 'Completada'),
       ('enumOfertaCabecera', 'Adjudicada', 'a0000000-0000-0000-0000-000000000001', 'Adjudicada'),
       ('enumOfertaCabecera', 'Cerrada', 'a0000000-0000-0000-0000-000000000001', 'Cerrada'),
       ('enumofOrigen', 'orManual', 'a0000000-0000-0000-0000-000000000001', 'Manual'),
       ('enumofOrigen', 'orSolicitud', 'a0000000-0000-0000-0000-000000000001', 'Solicitud'),
       ('enumofOrigen', 'orObras', 'a0000000-0000-0000-0000-000000000001', 'Obras'),
       ('enumofOrigen', 'orMantenimiento', 'a0000000-0000-0000-0000-000000000001', 'Mantenimiento')
ON CONFLICT DO NOTHING;
-- The reports the offers print: an offer for its suppliers and offers grouped (over the lines the
-- query hands them, Recordset), and the notice of an offer not accepted (selection criteria).
INSERT INTO xreport (idinforme, alias, descinforme, nombinforme, idtipoinforme)
SELECT md5('xreport:' || r.alias)::uuid, r.alias, r.descr, r.alias || '.rpt', r.tipo
  FROM (VALUES ('OFEPED', 'Oferta de compra', 2),
               ('CONOFAGRUP', 'Ofertas de compra agrupadas', 2),
               ('NOACOFE', 'Notificación de no aceptación de oferta', 3)) AS r (alias, descr, tipo)
 WHERE NOT EXISTS (SELECT 1 FROM xreport x WHERE lower(x.alias) = lower(r.alias));
