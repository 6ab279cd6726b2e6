-- 222 Promocion: a promotion's article lines and their gifts, and the promotions' screen under
-- Ventas > Promociones.
SELECT standin.seed_entity('PromocionLinea', 'tbPromocionLinea', 'Cyrinex.Expertis.Business.Negocio.PromocionLinea',
                           'Expertis.Business.Negocio', NULL, '{IDPromocionLinea}', '{IDPromocion,IDArticulo}');
SELECT standin.seed_entity('PromocionRegalo', 'tbPromocionRegalo', 'Cyrinex.Expertis.Business.Negocio.PromocionRegalo',
                           'Expertis.Business.Negocio', NULL, '{IDPromocionRegalo}', '{IDPromocionLinea,IDArticuloRegalo}');
SELECT standin.seed_program('Ventas', 'Promociones', 'PROM', 'Promociones', 'Expertis.Application.ERP.Promocion',
                            'Cyrinex.Expertis.Application.ERP.Promocion.MntoPromocion');
