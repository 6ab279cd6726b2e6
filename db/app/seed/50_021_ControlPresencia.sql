-- 021 ControlPresencia: an operator of the clock terminals with card and PIN, and a day of records
-- with a medical visit (an exit and a return with its reason).
INSERT INTO tbmaestrooperario (idoperario, descoperario, tarjetacontrol, pincontrol)
VALUES ('CP21', 'Elena Campos', '8400000210211', '2121') ON CONFLICT DO NOTHING;
INSERT INTO tbcontrolpresencia (idcontrolpresencia, idoperario, fecha, hora, entrada, motivoausencia) VALUES
    (902101, 'CP21', '2024-03-12', '2024-03-12 08:00', true, NULL),
    (902102, 'CP21', '2024-03-12', '2024-03-12 10:00', false, 'MED'),
    (902103, 'CP21', '2024-03-12', '2024-03-12 11:00', true, 'MED'),
    (902104, 'CP21', '2024-03-12', '2024-03-12 15:00', false, NULL);
INSERT INTO tbcalendariooperario (idoperario, fecha, tipodia, idtipoturno) VALUES ('CP21', '2024-03-12', 0, 'M')
ON CONFLICT DO NOTHING;
