-- 082 RH: the masters the contract, leave and sick-leave rules read (a default state of each kind and
-- a leave-of-absence state, the default situations, the parameters of the return notice, the cause of
-- leave after an absence and the default disability), a company with a section and one for leavers,
-- and a few employees with their contracts.
INSERT INTO tbparametro (idparametro, descparametro, valor) VALUES
    ('MOALTAIT', 'Tipo de parte de alta de una IT cerrada con el contrato', 'ALTA'),
    ('CBAJACONTR', 'Causa de baja del contrato al terminar una excedencia', 'FINEXC'),
    ('RHDISCAPAZ', 'Discapacidad predeterminada de un trabajador', 'NO')
ON CONFLICT DO NOTHING;

INSERT INTO tbrhestadocontrato (idestado, descestado, estado, excedencia, predeterminado, sistema) VALUES
    ('ALTA', 'Alta', 1, false, true, true),
    ('BAJA', 'Baja', 0, false, true, true),
    ('EXC', 'Excedencia', 0, true, false, true);
INSERT INTO tbrhsituacion (idsituacion, descsituacion, estado, predeterminado) VALUES
    ('ACT', 'Activo', 1, true), ('INA', 'Inactivo', 0, true);
INSERT INTO tbrhsituaciondetalle (idsituaciondetalle, descsituaciondetalle, estado, predeterminado) VALUES
    ('TRAB', 'Trabajando', 1, true), ('BAJA', 'De baja', 0, true), ('EXCD', 'En excedencia', 0, false);
INSERT INTO tbrhtipobaja (idtipobaja, desctipobaja) VALUES ('VOL', 'Voluntaria'), ('FIN', 'Fin de contrato'), ('EXC', 'Excedencia');
INSERT INTO tbrhcausabaja (idcausabaja, desccausabaja, idtipobaja, idsituacion, idsituaciondetalle) VALUES
    ('DIM', 'Dimisión', 'VOL', 'INA', 'BAJA'),
    ('FINC', 'Fin de contrato', 'FIN', NULL, NULL),
    ('EXCV', 'Excedencia voluntaria', 'EXC', 'INA', 'EXCD'),
    ('FINEXC', 'Fin de excedencia sin reincorporación', 'FIN', 'INA', 'BAJA');
INSERT INTO tbrhexcedencia (idexcedencia, descexcedencia) VALUES ('VOL', 'Voluntaria'), ('CUI', 'Cuidado de hijos');
INSERT INTO tbrhcontratoss (idcontratoss, desccontratoss) VALUES
    ('100', 'Indefinido a tiempo completo'), ('401', 'Obra o servicio'), ('410', 'Interinidad');
INSERT INTO tbrhsustitucion (idsustitucion, descsustitucion, it) VALUES
    ('IT', 'Sustitución por IT', true), ('EXC', 'Sustitución por excedencia', false);
INSERT INTO tbrhtipodiscapacidad (iddiscapacidad, descdiscapacidad, estadistica) VALUES
    ('NO', 'Sin discapacidad', false), ('33', 'Igual o superior al 33%', true);
INSERT INTO tbrhestadocivil (idestadocivil, descestadocivil) VALUES ('S', 'Soltero'), ('C', 'Casado');
INSERT INTO tbrhtipoit (idtipoit, desctipoit, tipo, incidente, color) VALUES
    ('ENF', 'Enfermedad común', 1, false, 16711680), ('ACC', 'Accidente laboral', 0, false, 255),
    ('INC', 'Incidente sin baja', 3, true, 8421504);
INSERT INTO tbrhtipoparte (idtipoparte, desctipoparte, tipo, color) VALUES
    ('BAJA', 'Parte de baja', 0, 255), ('CONF', 'Parte de confirmación', 1, 65535), ('ALTA', 'Parte de alta', 2, 65280);
INSERT INTO tbrhrangoedad (idrango, descrango, edadminima, edadmaxima) VALUES
    ('R1', 'Hasta 25', NULL, 25), ('R2', '26 a 45', 26, 45), ('R3', 'Más de 45', 46, NULL);

INSERT INTO tbrhempresa (idempresa, descempresa, cif, empresamatriz, predeterminadabaja) VALUES
    ('E1', 'Empresa principal', 'B00000001', true, false),
    ('BAJAS', 'Trabajadores de baja', NULL, false, true);
INSERT INTO tbrhseccion (idempresa, idseccion, descseccion, predeterminadabaja) VALUES
    ('E1', 'PRD', 'Producción', false), ('E1', 'ADM', 'Administración', false), ('BAJAS', 'BAJA', 'Bajas', true);
INSERT INTO tbmaestrooficio (idoficio, descoficio) VALUES ('OPE', 'Operario de producción') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocategoria (idcategoria, desccategoria) VALUES ('OF2', 'Oficial de segunda') ON CONFLICT DO NOTHING;

INSERT INTO tbmaestrooperario (idoperario, descoperario, idempresa, idseccion, idoficio, idcategoria, idsituacion,
                               idsituaciondetalle, sexo, fechanacimiento, iddiscapacidad) VALUES
    ('RH01', 'Ana García', 'E1', 'PRD', 'OPE', 'OF2', 'ACT', 'TRAB', 1, '1985-04-12', 'NO'),
    ('RH02', 'Luis Pérez', 'E1', 'ADM', 'OPE', 'OF2', 'ACT', 'TRAB', 0, '1970-09-30', '33')
ON CONFLICT DO NOTHING;
INSERT INTO tbrhoperariocontrato (idopcontrato, idoperario, idempresa, idseccion, idoficio, idcategoria, desccategoria,
                                  salario, idcontratoss, idestado, fechainicio, fechaingreso, activo) VALUES
    (900001, 'RH01', 'E1', 'PRD', 'OPE', 'OF2', 'Oficial de segunda', 21000, '100', 'ALTA', '2020-01-07', '2020-01-07', true),
    (900002, 'RH02', 'E1', 'ADM', 'OPE', 'OF2', 'Oficial de segunda', 24000, '100', 'ALTA', '2015-03-02', '2015-03-02', true);
INSERT INTO tbrhoperariohistorial (idhistorial, idopcontrato, fecha, idoficio, idcategoria, desccategoria, salario) VALUES
    (900003, 900001, '2020-01-07', 'OPE', 'OF2', 'Oficial de segunda', 21000),
    (900004, 900002, '2015-03-02', 'OPE', 'OF2', 'Oficial de segunda', 24000);
INSERT INTO tbrhfichamedica (idoperario, gruposanguineo) VALUES ('RH01', 'A+');
INSERT INTO tbrhgrupoformacion (idgrupoformacion, descgrupoformacion) VALUES ('PRL', 'Prevención de riesgos');
INSERT INTO tbrhaccionformacion (idaccion, codaccion, idgrupoformacion, idorden, año, descaccion, idempresa, previsto, realizado,
                                 horasduracionprev) VALUES
    (900005, 'AF001', 'PRL', 1, 2024, 'Curso básico de prevención', 'E1', true, false, 30);
