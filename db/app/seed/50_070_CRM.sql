-- 070 CRM: the companies' default counter, the sales states (group 0: where an opportunity starts)
-- and a few activity types and situations; the offer states name the sales state an opportunity
-- following the offer takes.
INSERT INTO tbmaestrocontador (idcontador, desccontador, texto, contador, longitud, numerico)
    SELECT 'EMP', 'Empresas CRM', 'E', 1, 5, false
     WHERE NOT EXISTS (SELECT 1 FROM tbmaestrocontador WHERE idcontador = 'EMP');
INSERT INTO tbentidadcontador (entidad, idcontador, predeterminado) VALUES ('Empresa', 'EMP', true);

INSERT INTO tbcrmestadoventa (idestadoventa, descestadoventa, grupo) VALUES
    ('PROSP', 'Prospección', 0),
    ('OFER', 'Oferta presentada', 1),
    ('GAN', 'Ganada', 2),
    ('PERD', 'Perdida', 3);

INSERT INTO tbmaestrotipoactividad (idtipoactividad, desctipoactividad) VALUES
    ('VIS', 'Visita'), ('LLAM', 'Llamada'), ('MAIL', 'Correo');
INSERT INTO tbmaestrosituacionactividad (idsituacionactividad, descsituacionactividad) VALUES
    ('PTE', 'Pendiente'), ('REAL', 'Realizada');
