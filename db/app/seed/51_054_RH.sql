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
INSERT INTO tbrhagrupaciontripartita (idagrupaciontripartita, descagrupacion) VALUES ('AG1', 'Agrupación comarcal');
INSERT INTO tbrhagrupaciontripartitasesion (idsesion, idagrupaciontripartita, sesionnum, fecha, horario) VALUES ('AG1-1', 'AG1', '1', '2024-03-04', '9:00 a 13:00');
INSERT INTO tbrhittipolesion (idtipolesion, desctipolesion) VALUES ('CONT', 'Contusión');
INSERT INTO tbrhitlugar (idlugar, desclugar) VALUES ('CT', 'En el centro de trabajo');
INSERT INTO tbrhpatologia (idpatologia, descpatologia) VALUES ('LUMB', 'Lumbalgia') ON CONFLICT DO NOTHING;
INSERT INTO tbrhprueba (idprueba, descprueba) VALUES ('AUD', 'Audiometría') ON CONFLICT DO NOTHING;
INSERT INTO tbrhvacuna (idvacuna, descvacuna) VALUES ('TET', 'Tétanos') ON CONFLICT DO NOTHING;
INSERT INTO tbrhtiporeconocimiento (idtiporeconocimiento, desctiporeconocimiento) VALUES ('ANUAL', 'Reconocimiento anual') ON CONFLICT DO NOTHING;
INSERT INTO tbrhaccionformacionparticipante (idaccion, idoperario) VALUES (900005, 'RH01') ON CONFLICT DO NOTHING;
-- The survey answered by the training action's participant, and the factor company E1 evaluates.
INSERT INTO tbrhencuestaresultado (idresultado, descresultado, valoracion) VALUES ('R054BIEN', 'Bien', 8);
INSERT INTO tbrhencuesta (idencuesta, idtipoencuesta, fecha, idoperario, idaccion) VALUES (540001, 'SAT', '2024-06-03', 'RH01', 900005);
INSERT INTO tbrhencuestarespuestas (idencuestarespuesta, idencuesta, idresultado, valoracion) VALUES (540001, 540001, 'R054BIEN', 8);
INSERT INTO tbrhevalagrup (idevalagrup, descevalagrup, orden) VALUES ('COMP', 'Competencias', 1);
INSERT INTO tbrhevaltipofactor (idtipofactor, desctipofactor, idevalagrup, orden) VALUES ('TEC', 'Técnicos', 'COMP', 1);
INSERT INTO tbrhevalfactor (idfactor, descfactor, idtipofactor, orden) VALUES ('CAL', 'Calidad', 'TEC', 1);
INSERT INTO tbrhevalfactorempresa (idempresa, idfactor, maximo) VALUES ('E1', 'CAL', 3);
