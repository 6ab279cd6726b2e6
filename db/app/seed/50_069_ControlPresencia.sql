-- 069 ControlPresencia: reasons of absence (a medical visit counts as worked time, a personal errand
-- does not), a day shift and a night shift that crosses midnight, and the calendar and clock records
-- of an employee for one day.
INSERT INTO tbmotivoausencia (idmotivo, descmotivo, computable) VALUES
    ('MED', 'Visita médica', true), ('PER', 'Asunto personal', false);
INSERT INTO tbtipoturno (idtipoturno, desctipoturno, color) VALUES ('M', 'Mañana', 16753920), ('N', 'Noche', 8388608)
ON CONFLICT DO NOTHING;
INSERT INTO tbtipoturnolinea (idtipoturno, inicio, fin, duracion) VALUES
    ('M', '1900-01-01 08:00', '1900-01-01 13:00', 5), ('M', '1900-01-01 14:00', '1900-01-01 17:00', 3),
    ('N', '1900-01-01 22:00', '1900-01-01 06:00', 8)
ON CONFLICT DO NOTHING;
INSERT INTO tbcalendariooperario (idoperario, fecha, tipodia, idtipoturno) VALUES ('RH01', '2024-03-11', 0, 'M')
ON CONFLICT DO NOTHING;
INSERT INTO tbcontrolpresencia (idcontrolpresencia, idoperario, fecha, hora, entrada, motivoausencia) VALUES
    (900101, 'RH01', '2024-03-11', '2024-03-11 08:00', true, NULL),
    (900102, 'RH01', '2024-03-11', '2024-03-11 13:00', false, NULL),
    (900103, 'RH01', '2024-03-11', '2024-03-11 14:00', true, NULL),
    (900104, 'RH01', '2024-03-11', '2024-03-11 17:30', false, NULL);
