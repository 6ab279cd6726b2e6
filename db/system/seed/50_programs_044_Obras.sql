-- 044 Obras: the weekly time sheets of the projects, under Obras > Proyectos: every operator's
-- (MBOBRASEM) and the user's own operator's (MBOBRASEMOPE, the alias the screen limits to that
-- operator). The operator hour types are an entity of their own.
SELECT standin.seed_entity('OperarioHora', 'tbOperarioHora', 'Cyrinex.Expertis.Business.General.OperarioHora', 'Expertis.Business.General', NULL, '{IDOperario,IDHora}', '{}');
SELECT standin.seed_program('Obras', 'Proyectos', 'MBOBRASEM', 'Partes de trabajo semanales',
                            'Expertis.Application.ERP.Obras',
                            'Cyrinex.Expertis.Application.ERP.Obras.MntoBonosTrabajoSemana');
SELECT standin.seed_program('Obras', 'Proyectos', 'MBOBRASEMOPE', 'Mis partes de trabajo semanales',
                            'Expertis.Application.ERP.Obras',
                            'Cyrinex.Expertis.Application.ERP.Obras.MntoBonosTrabajoSemana');
