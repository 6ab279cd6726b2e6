-- 026 Empresa: a few rows for the company screens: masters (CNAE, positions, incident kinds,
-- categories, questions, a campaign, resources, a department), two salespeople, two companies
-- with contacts, activities, an opportunity, an incident, a category and answers, and a resources'
-- plan with a booking.
INSERT INTO tbmaestrocnae (idcnae, desccnae) VALUES
    ('2511', 'Fabricación de estructuras metálicas'), ('4690', 'Comercio al por mayor no especializado');
INSERT INTO tbmaestrocargo (idcargo, desccargo) VALUES ('GER', 'Gerente'), ('COMP', 'Responsable de compras');
INSERT INTO tbmaestrodepartamento (iddepartamento, descdepartamento) VALUES ('COM', 'Comercial') ON CONFLICT DO NOTHING;
INSERT INTO tbcrmincidenciaclasificacion (idclasificacion, descclasificacion) VALUES ('RECL', 'Reclamación')
    ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocrmincidencia (idcrmincidencia, desccrmincidencia, idclasificacion) VALUES
    ('RETR', 'Retraso en la entrega', 'RECL');
INSERT INTO tbmaestrocategoriaempresa (idcategoriaempresa, desccategoriaempresa, obligatorioid, entidad) VALUES
    ('SECT', 'Sector', false, NULL) ON CONFLICT DO NOTHING;
INSERT INTO tbcuestiongrupo (idgrupo, descgrupo) VALUES ('GEN', 'General') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocuestion (idcuestion, desccuestion, tipocuestion, idgrupo) VALUES
    ('Q01', '¿Dispone de almacén propio?', 0, 'GEN'), ('Q02', 'Número de sedes', 3, 'GEN')
    ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroproducto (idproducto, descproducto) VALUES ('ERP', 'Licencias ERP') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocampaña (idcampaña, desccampaña, fechainicio, fechafin, activa) VALUES
    ('PRIM25', 'Campaña de primavera', '2025-03-01', '2025-05-31', true);
INSERT INTO tbmaestrorecurso (idrecurso, descrecurso, contenedor, material) VALUES
    ('SALA1', 'Sala de reuniones 1', false, false), ('SALA2', 'Sala de formación', false, false);

INSERT INTO tbmaestrooperario (idoperario, descoperario, nombre, apellidos, vendedor, iddepartamento, email) VALUES
    ('VEN01', 'Marta Ruiz', 'Marta', 'Ruiz', true, 'COM', 'marta.ruiz@example.com'),
    ('VEN02', 'Jorge Sanz', 'Jorge', 'Sanz', true, 'COM', NULL)
    ON CONFLICT DO NOTHING;

INSERT INTO tbmaestroempresa (idempresa, descempresa, razonsocial, cifcliente, tipodocidentidad, idpais, idcnae, direccion,
                              codpostal, poblacion, provincia, telefono1, email, fechaalta, descactividad, listarobinson) VALUES
    ('EMP260001', 'Talleres Norte', 'Talleres Norte S.L.', 'B26000001', 1, 'ES', '2511', 'Calle Mayor 1', '48001', 'Bilbao',
     'Vizcaya', '944000001', 'info@talleresnorte.example', '2024-01-15', 'Calderería', false),
    ('EMP260002', 'Distribuciones Sur', 'Distribuciones Sur S.A.', 'A26000002', 1, 'ES', '4690', 'Avenida del Puerto 20',
     '41001', 'Sevilla', 'Sevilla', '954000002', NULL, '2024-06-01', 'Distribución', true);
INSERT INTO tbempresapersona (idpersona, idempresa, nombre, apellido1, idcargo, telefonodirecto, email, predeterminada) VALUES
    (260101, 'EMP260001', 'Elena', 'Martín', 'GER', '944000011', 'elena.martin@talleresnorte.example', true),
    (260102, 'EMP260002', 'Pablo', 'Díaz', 'COMP', '954000012', 'pablo.diaz@distsur.example', true);
INSERT INTO tbmaestroempresaresponsable (idempresa, idoperario) VALUES ('EMP260001', 'VEN01');
INSERT INTO tbempresacategoria (idempresa, idcategoriaempresa, valor) VALUES ('EMP260001', 'SECT', 'Metal');
INSERT INTO tbempresacuestion (idempresa, idcuestion, valor) VALUES ('EMP260001', 'Q01', '1'), ('EMP260001', 'Q02', '2');
INSERT INTO tbempresaactividad (idactividad, idempresa, idpersona, idoperario, idtipoactividad, idsituacionactividad,
                                fecha, fechaalta, hora, texto, duracion) VALUES
    (260201, 'EMP260001', 260101, 'VEN01', 'VIS', 'REAL', '2025-03-10', '2025-03-10', '10:00', 'Presentación de producto', 2),
    (260202, 'EMP260002', 260102, 'VEN02', 'LLAM', 'PTE', '2025-04-02', '2025-04-02', '12:30', 'Seguimiento', 1);
INSERT INTO tbempresaoportunidad (idoportunidad, idempresa, idoperario, idproducto, idestadoventa, fechaestadoventa, importe) VALUES
    (260301, 'EMP260001', 'VEN01', 'ERP', 'PROSP', '2025-03-10', 12000);
INSERT INTO tbempresaincidencia (idempresaincidencia, idempresa, idcrmincidencia, idclasificacion, fecharegistro,
                                 registradopor, idoperario, estado, descincidencia) VALUES
    (260401, 'EMP260001', 'RETR', 'RECL', '2025-03-12', 'VEN01', 'VEN01', 0, 'El pedido llegó con una semana de retraso');
INSERT INTO tbcrmoperarioobjetivo (idoperario, fecha, importeobjetivo) VALUES
    ('VEN01', '2025-03-01', 10000), ('VEN01', '2025-04-01', 10000);

INSERT INTO tbempresagraficorecurso (idgrafico, descgrafico, graficoxml) VALUES (260501, 'Planta baja', NULL);
INSERT INTO tbempresaactividadrecurso (idactividadrecurso, idactividad, idrecurso, descrecurso, numpersonas) VALUES
    (260601, 260201, 'SALA1', 'Sala de reuniones 1', 4);
-- The activities' mail account (CIEMPAVANZADAS' "Envío masivo de mails"): a local port nothing
-- listens on, so every send fails and the list of the mails not sent (RPTERRMAIL) is offered.
INSERT INTO tbmaestrocorreos (idcorreo, entidad, smtpserver, portserver, usessl, correo, username)
VALUES (26001, 'EmpresaActividad', 'localhost', 9, false, 'crm@empresa.local', '');
