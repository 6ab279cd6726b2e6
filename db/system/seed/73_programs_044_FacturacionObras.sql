-- 044 Obras: the projects' invoicing (CIFacturacionObras) under Obras > Proyectos, by the alias the
-- projects screen's "Facturación" opens it with (FACTOBRAS).
SELECT standin.seed_program('Obras', 'Proyectos', 'FACTOBRAS', 'Facturación de proyectos',
                            'Expertis.Application.ERP.Obras',
                            'Cyrinex.Expertis.Application.ERP.Obras.CIFacturacionObras');
