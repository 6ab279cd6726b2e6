-- 109 CentroCoste: the entity CentroCosteAnalitica (073 Financiero; the entities of the segment
-- searches, AnaliticaNivel1 and AnaliticaR12..R45, are 073's) and the screen MntoCentroCoste under
-- Empresa > Organización.
SELECT standin.seed_entity('CentroCosteAnalitica', 'tbMaestroCentroCosteAnalitica',
                           'Cyrinex.Expertis.Business.Financiero.CentroCosteAnalitica', 'Expertis.Business.Financiero',
                           'DescCentroCoste', '{IDCentroCoste}', '{DescCentroCoste}');
SELECT standin.seed_program('Empresa', 'Organización', 'CENTROCOSTE', 'Centros de coste', 'Expertis.Application.ERP.CentroCoste',
                            'Cyrinex.Expertis.Application.ERP.CentroCoste.MntoCentroCoste');
