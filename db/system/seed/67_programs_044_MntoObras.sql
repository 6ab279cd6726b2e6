-- 044 Obras: the projects screen (MntoObras) under Obras > Proyectos, by the alias its callers open
-- it with (MGEO).
SELECT standin.seed_program('Obras', 'Proyectos', 'MGEO', 'Proyectos',
                            'Expertis.Application.ERP.Obras',
                            'Cyrinex.Expertis.Application.ERP.Obras.MntoObras');
