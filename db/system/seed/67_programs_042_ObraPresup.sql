-- 042 ObraPresup: the project budgets screen under Obras > Proyectos (MGEPRE, the alias the
-- projects screen opens a project's budget by), and the enums its combos and grids list.
SELECT standin.seed_program('Obras', 'Proyectos', 'MGEPRE', 'Presupuestos de proyecto',
                            'Expertis.Application.ERP.ObraPresup',
                            'Cyrinex.Expertis.Application.ERP.ObraPresup.MntoObraPresup');
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enumTipoLineaTrabajo', 'Trabajo', 0), ('enumTipoLineaTrabajo', 'Capítulo', 1),
       ('enumTipoLineaTrabajo', 'Porcentaje', 2), ('enumTipoLineaTrabajo', 'Concepto', 4),
       ('enumClaseObra', 'Proyecto', 0), ('enumClaseObra', 'Constructora', 1), ('enumClaseObra', 'Fijo', 2),
       ('enumopcEstado', 'Presupuestado', 0), ('enumopcEstado', 'Aceptado', 1), ('enumopcEstado', 'Rechazado', 2)
ON CONFLICT DO NOTHING;
