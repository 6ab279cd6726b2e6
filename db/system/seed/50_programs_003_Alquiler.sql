-- 003 Alquiler: the rental contracts' screen (MntoAlquiler) under Obras > Alquileres. OBALQUILER is
-- the alias the other screens open it by (the delivery notes, the planning's origins).
SELECT standin.seed_program('Obras', 'Alquileres', 'OBALQUILER', 'Alquileres',
                            'Expertis.Application.ERP.Alquiler',
                            'Cyrinex.Expertis.Application.ERP.Alquiler.MntoAlquiler');

-- The value lists of the screen's combos and grid columns (097's enums).
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enumotEstado', 'Pendiente', 0), ('enumotEstado', 'Planificado', 1), ('enumotEstado', 'Comenzado', 2),
       ('enumotEstado', 'Terminado', 3),
       ('enumomEstado', 'Pendiente', 0), ('enumomEstado', 'Servido', 1), ('enumomEstado', 'En Proceso', 2),
       ('enumomEstadoFactura', 'No Facturado', 0), ('enumomEstadoFactura', 'Facturado', 1),
       ('enumotTipoFacturacion', 'Sin Facturar', 0), ('enumotTipoFacturacion', 'Por Vencimientos', 1),
       ('enumotTipoFacturacion', 'Por Conceptos', 2), ('enumotTipoFacturacion', 'Por Uds. Obra', 3),
       ('enumotTipoFacturacion', 'Por Alquiler', 4),
       ('enumomATipoFacturacionAlquiler', 'Por Vencimientos', 1), ('enumomATipoFacturacionAlquiler', 'Por Expedición', 2),
       ('enumomATipoFacturacionAlquiler', 'Por Alquiler', 3),
       ('enumTipoFacturacionAlquiler', 'Sin Alquiler', 0), ('enumTipoFacturacionAlquiler', 'Días Naturales', 1),
       ('enumTipoFacturacionAlquiler', 'Días Laborables', 2), ('enumTipoFacturacionAlquiler', 'Meses', 3),
       ('enumTipoFacturacionAlquiler', 'Meses Días Laborables', 4), ('enumTipoFacturacionAlquiler', 'Contador', 5),
       ('otaTipoDtos', 'Todos', 0), ('otaTipoDtos', 'Tipo', 1), ('otaTipoDtos', 'Familia', 2),
       ('otaTipoSeguros', 'General', 0), ('otaTipoSeguros', 'Artículo', 1), ('otaTipoSeguros', 'Tipo', 2),
       ('otaTipoSeguros', 'Tipo y Familia', 3),
       ('enumiaAfectaFactura', 'Resta', 0), ('enumiaAfectaFactura', 'Suma', 1), ('enumiaAfectaFactura', 'No Afecta', 2)
ON CONFLICT DO NOTHING;
