-- 177 ConversionGenerica: the screen MntoConversionGenerica (generic factors between units, entity
-- UnidadAB in 21_entities_business.sql), under Maestros > Artículos.
SELECT standin.seed_program('Maestros', 'Artículos', 'MCONVGEN', 'Conversiones genéricas', 'Expertis.Application.ERP.ConversionGenerica',
                            'Cyrinex.Expertis.Application.ERP.ConversionGenerica.MntoConversionGenerica');
