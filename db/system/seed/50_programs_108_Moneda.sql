-- 108 Moneda: the entity HistoricoMoneda (Moneda is in 21_entities_business.sql), the months of a
-- year (097 enumcaMesAño) and the screen MntoMoneda, under Maestros > Generales.
SELECT standin.seed_entity('HistoricoMoneda', 'tbHistoricoMoneda', 'Cyrinex.Expertis.Business.General.HistoricoMoneda',
                           'Expertis.Business.General', NULL, '{IDMoneda,Fecha}', '{CambioA,CambioB}');
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
SELECT 'enumcaMesAño', m, i FROM unnest(ARRAY['caEnero', 'caFebrero', 'caMarzo', 'caAbril', 'caMayo', 'caJunio', 'caJulio',
                                               'caAgosto', 'caSeptiembre', 'caOctubre', 'caNoviembre', 'caDiciembre'])
                                 WITH ORDINALITY AS t (m, i)
ON CONFLICT DO NOTHING;
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
SELECT 'enumcaMesAño', m, 'a0000000-0000-0000-0000-000000000001', t
  FROM unnest(ARRAY['caEnero', 'caFebrero', 'caMarzo', 'caAbril', 'caMayo', 'caJunio', 'caJulio', 'caAgosto', 'caSeptiembre',
                    'caOctubre', 'caNoviembre', 'caDiciembre'],
              ARRAY['Enero', 'Febrero', 'Marzo', 'Abril', 'Mayo', 'Junio', 'Julio', 'Agosto', 'Septiembre', 'Octubre',
                    'Noviembre', 'Diciembre']) AS u (m, t)
ON CONFLICT DO NOTHING;
SELECT standin.seed_program('Maestros', 'Generales', 'MMONEDA', 'Monedas', 'Expertis.Application.ERP.Moneda',
                            'Cyrinex.Expertis.Application.ERP.Moneda.MntoMoneda');
