-- 054 RH (after 082's seed, whose employees and training action it uses): a few rows its screens show:
-- the organisation (RH01 reports to RH02), the masters of its maintenance screens, a participant.
UPDATE tbmaestrooperario SET iddependede = 'RH02' WHERE idoperario = 'RH01';
INSERT INTO tbrhaptitud (idaptitud, descaptitud) VALUES ('APTO', 'Apto'), ('NOAPTO', 'No apto');
INSERT INTO tbrhcolectivo (idcolectivo, desccolectivo) VALUES ('GEN', 'General');
INSERT INTO tbrhcontratoinem (idcontratoinem, desccontratoinem) VALUES ('ORD', 'Ordinario');
INSERT INTO tbrhmodalidadformacion (idmodalidad, descmodalidad) VALUES ('PRES', 'Presencial'), ('DIST', 'A distancia');
INSERT INTO tbrhnivelformacion (idnivel, descnivel) VALUES ('BAS', 'Básico');
INSERT INTO tbrhnivelacademico (idnivelacademico, descnivelacademico) VALUES ('ESO', 'Secundaria');
INSERT INTO tbrhnivelestudio (idestudio, descestudio) VALUES ('FP', 'Formación profesional');
INSERT INTO tbrhobjetivo (idobjetivo, descobjetivo) VALUES ('PROD', 'Productividad');
INSERT INTO tbrhresponsable (idresponsable, descresponsable) VALUES ('JPRL', 'Jefe de prevención');
INSERT INTO tbrhsancion (idsancion, descsancion) VALUES ('LEVE', 'Falta leve');
INSERT INTO tbrhsubvencion (idsubvencion, descsubvencion) VALUES ('JOV', 'Contratación de jóvenes');
INSERT INTO tbrhtipocarnet (idcarnet, desccarnet) VALUES ('B', 'Turismo');
INSERT INTO tbrhtipoencuesta (idtipoencuesta, desctipoencuesta) VALUES ('SAT', 'Satisfacción');
INSERT INTO tbrhagrupaciontripartita (idagrupacion, descagrupacion) VALUES ('AG1', 'Agrupación comarcal');
INSERT INTO tbrhittipolesion (idtipolesion, desctipolesion) VALUES ('CONT', 'Contusión');
INSERT INTO tbrhitlugar (idlugar, desclugar) VALUES ('CT', 'En el centro de trabajo');
INSERT INTO tbrhpatologia (idpatologia, descpatologia) VALUES ('LUMB', 'Lumbalgia') ON CONFLICT DO NOTHING;
INSERT INTO tbrhprueba (idprueba, descprueba) VALUES ('AUD', 'Audiometría') ON CONFLICT DO NOTHING;
INSERT INTO tbrhvacuna (idvacuna, descvacuna) VALUES ('TET', 'Tétanos') ON CONFLICT DO NOTHING;
INSERT INTO tbrhtiporeconocimiento (idtiporeconocimiento, desctiporeconocimiento) VALUES ('ANUAL', 'Reconocimiento anual') ON CONFLICT DO NOTHING;
INSERT INTO tbrhaccionformacionparticipante (idaccion, idoperario) VALUES (900005, 'RH01') ON CONFLICT DO NOTHING;
