-- 067 Calidad: what quality starts from. The demerits (points a defect or a late delivery costs a
-- supplier: 1 the least), a localization of the incidents (ALM, the default one: CALDEFLOC), the
-- least demerit (CALDEM), and the counters of the supplier incidents (INC), their corrective
-- actions (ACC), the internal incidents (NCI), the receptions (REC, numeric) and the calibration
-- reports (CAL), each its entity's default.
INSERT INTO tbmaestrodemerito (iddemerito, descdemerito) VALUES
    (1, 'Sin demérito'), (5, 'Leve'), (10, 'Grave'), (20, 'Muy grave')
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrolocalizacion (idlocalizacion, desclocalizacion) VALUES ('ALM', 'Almacén de recepción')
ON CONFLICT DO NOTHING;
INSERT INTO tbparametro (idparametro, descparametro, valor) VALUES
    ('CALDEFLOC', 'Localización predeterminada de las incidencias', 'ALM'),
    ('CALDEM', 'Demérito mínimo', '1')
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocontador (idcontador, desccontador, texto, contador, longitud, numerico, contadorini, contadorfin) VALUES
    ('INC', 'Incidencias de proveedor', 'INC', 1, 6, false, 1, 999999),
    ('ACC', 'Acciones correctoras', 'AC', 1, 6, false, 1, 999999),
    ('NCI', 'No conformidades internas', 'NCI', 1, 6, false, 1, 999999),
    ('REC', 'Recepciones de calidad', '', 1, 6, true, 1, 999999),
    ('CAL', 'Informes de calibración', 'CAL', 1, 6, false, 1, 999999)
ON CONFLICT DO NOTHING;
INSERT INTO tbentidadcontador (entidad, idcontador, predeterminado) VALUES
    ('IncidenciaProveedor', 'INC', true), ('IncidenciaProveedorAccion', 'ACC', true), ('IncidenciaInterna', 'NCI', true),
    ('RecepcionCabecera', 'REC', true), ('CalibracionInforme', 'CAL', true)
ON CONFLICT DO NOTHING;
