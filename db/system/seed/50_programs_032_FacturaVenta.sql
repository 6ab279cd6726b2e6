-- 032 FacturaVenta: the sales invoice screen (MntoFacturaVenta, alias MFACTV as the other screens open
-- it) and the proposing bodies of public administrations' invoices (MntoOrganoProponente), under
-- Ventas > Facturas; the customers' SEPA mandates an invoice names; the VAT books' operation keys.
SELECT standin.seed_entity('Mandato', 'tbMaestroMandato', 'Cyrinex.Expertis.Business.Negocio.Mandato',
                           'Expertis.Business.Negocio', 'DescMandato', '{IDMandato}', '{DescMandato}');
SELECT standin.seed_program('Ventas', 'Facturas', 'MFACTV', 'Facturas de Venta', 'Expertis.Application.ERP.FacturaVenta',
                            'Cyrinex.Expertis.Application.ERP.FacturaVenta.MntoFacturaVenta');
SELECT standin.seed_program('Ventas', 'Facturas', 'MORGANOPROPONENTE', 'Órganos proponentes', 'Expertis.Application.ERP.FacturaVenta',
                            'Cyrinex.Expertis.Application.ERP.FacturaVenta.MntoOrganoProponente');
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('ClaveOperacion', 'Normal', 0), ('ClaveOperacion', 'Venta', 1), ('ClaveOperacion', 'Devolucion', 2),
       ('ClaveOperacion', 'Factura_rectificadora_art_80_Cinco_LIVA', 3),
       ('ClaveOperacion', 'Llevadas_a_cabo_por_empresarios_no_establecidos', 4)
ON CONFLICT DO NOTHING;
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
SELECT e.nombenum, e.nombmiembro, 'a0000000-0000-0000-0000-000000000001', e.texto
  FROM (VALUES ('ClaveOperacion', 'Normal', 'Operación habitual'), ('ClaveOperacion', 'Venta', 'Venta de tique'),
               ('ClaveOperacion', 'Devolucion', 'Devolución de tique'),
               ('ClaveOperacion', 'Factura_rectificadora_art_80_Cinco_LIVA', 'Rectificativa art. 80.Cinco LIVA'),
               ('ClaveOperacion', 'Llevadas_a_cabo_por_empresarios_no_establecidos', 'Empresario no establecido')) AS e (nombenum, nombmiembro, texto)
ON CONFLICT DO NOTHING;
