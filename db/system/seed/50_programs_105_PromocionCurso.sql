-- 105 PromocionCurso: the promotions in force for every customer, under Ventas > Promociones.
SELECT standin.seed_program('Ventas', 'Promociones', 'PROMOCIONCURSO', 'Promociones en curso', 'Expertis.Application.ERP.PromocionCurso',
                            'Cyrinex.Expertis.Application.ERP.PromocionCurso.MntoPromocionCurso');
