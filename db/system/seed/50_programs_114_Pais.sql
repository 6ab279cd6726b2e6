-- 114 Pais: the entities Provincia and Poblacion (Pais is in 21_entities_business.sql) and the
-- screen MntoPoblacionProvincia, under Maestros > Generales.
SELECT standin.seed_entity('Provincia', 'tbMaestroProvincia', 'Cyrinex.Expertis.Business.General.Provincia',
                           'Expertis.Business.General', 'DescProvincia', '{IDPais,IDProvincia}', '{DescProvincia}');
SELECT standin.seed_entity('Poblacion', 'tbMaestroPoblacion', 'Cyrinex.Expertis.Business.General.Poblacion',
                           'Expertis.Business.General', 'DescPoblacion', '{CodPostal,DescPoblacion}', '{Provincia,IDPais,IDProvincia}');
SELECT standin.seed_program('Maestros', 'Generales', 'MPAIS', 'Países, provincias y poblaciones', 'Expertis.Application.ERP.Pais',
                            'Cyrinex.Expertis.Application.ERP.Pais.MntoPoblacionProvincia');
-- The towns are searched in the view of the town with its province's name (DescProvincia).
UPDATE xentity SET advancedsearchsql = 'vPoblacion' WHERE entidad = 'Poblacion' AND advancedsearchsql IS NULL;
