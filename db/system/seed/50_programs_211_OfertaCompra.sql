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
