-- 078 Obra: what projects, budgets and rentals start from. The parameters the project rules read: the
-- article projects are billed with (ARTFACPROY), the expense and other cost a purchase without concept
-- is charged to (GASTOPROY, VARIOPROY), the asset states of a rented asset at work, waiting to be
-- picked up and free again (ESTACTTRAB, ESTACTPDTE, ESTACTDISP), the counter of the return notices
-- (CONTAVISRE). The masters of a project: a project type, a classification, a VAT type, an expense, an
-- other cost, a work centre, the billing article. A client, and to try the flows with: a budget with a
-- chapter and two jobs and their lines, the project made from it (its jobs, planned and actual lines,
-- a certification and a billing schedule), and a rental with its calendar. Ids of the rows are high
-- numbers, out of the way of the autonumeric values the programs take.
INSERT INTO tbmaestrotipoiva (idtipoiva, desctipoiva, factor) VALUES ('O21', 'IVA general obras', 21) ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, idtipoiva, activo, udvaloracion) VALUES
    ('OBRA-FAC', 'Facturación de proyectos', 'O21', true, 1),
    ('OBRA-MAT', 'Hormigón HA-25', 'O21', true, 1),
    ('ALQ-AND', 'Andamio tubular (alquiler)', 'O21', true, 1)
ON CONFLICT DO NOTHING;
UPDATE tbmaestroarticulo SET tipofactalquiler = 1 WHERE idarticulo = 'ALQ-AND';
INSERT INTO tbmntoestadoactivo (idestadoactivo, descestadoactivo) VALUES
    ('OP', 'Operativo'), ('ALQ', 'En alquiler'), ('REC', 'Pendiente de recogida')
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocontador (idcontador, desccontador, texto, contador, longitud, numerico, contadorini, contadorfin)
VALUES ('OBR', 'Proyectos', 'P', 1, 6, false, 1, 999999),
       ('AVR', 'Avisos de retorno de alquiler', 'AR', 1, 6, false, 1, 999999)
ON CONFLICT DO NOTHING;
INSERT INTO tbentidadcontador (entidad, idcontador, predeterminado) VALUES ('ObraCabecera', 'OBR', true)
ON CONFLICT DO NOTHING;
INSERT INTO tbparametro (idparametro, descparametro, valor) VALUES
    ('ARTFACPROY', 'Artículo de facturación de proyectos', 'OBRA-FAC'),
    ('GASTOPROY', 'Gasto de los proyectos sin concepto', 'GV'),
    ('VARIOPROY', 'Varios de los proyectos sin concepto', 'VV'),
    ('ESTACTTRAB', 'Estado de un activo trabajando en un alquiler', 'ALQ'),
    ('ESTACTPDTE', 'Estado de un activo pendiente de recogida', 'REC'),
    ('ESTACTDISP', 'Estado de un activo libre tras un alquiler', 'OP'),
    ('CONTAVISRE', 'Contador de los avisos de retorno', 'AVR')
ON CONFLICT DO NOTHING;

INSERT INTO tbobratipo (idtipoobra, desctipoobra) VALUES ('GEN', 'Obra general'), ('ALQ', 'Alquiler de maquinaria') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroclasificacionobra (idclasificacionobra, descclasificacionobra) VALUES ('GEN', 'General') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrogasto (idgasto, descgasto) VALUES ('GV', 'Gastos varios de obra'), ('TR', 'Transporte') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrovarios (idvarios, descvarios) VALUES ('VV', 'Varios de obra') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocentro (idcentro, desccentro, tasaejecuciona) VALUES ('GRUA', 'Grúa torre', 30) ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocliente (idcliente, desccliente, idtipoiva, diafacturacion) VALUES ('O78CLI', 'Construcciones del Valle', 'O21', 1)
ON CONFLICT DO NOTHING;

-- A budget: chapter 1 (Cimentación) with the job 1.1 (Zapatas: 20 m3 of concrete at 80, two hours of
-- crane at 30 per m3, a transport expense) and the job 2 (Limpieza, 1 unit of other costs).
INSERT INTO tbobrapresupcabecera (idpresup, numpresup, revpresup, descpresup, idcliente, idtipoobra, estado, fechapresup, idmoneda,
                                  cambioa, cambiob, idtipoiva)
VALUES (97800001, 1, 0, 'Nave industrial (presupuesto)', 'O78CLI', 'GEN', 0, '2024-01-10', 'EUR', 1, 1, 'O21')
ON CONFLICT DO NOTHING;
INSERT INTO tbobratrabajopresup (idtrabajopresup, idpresup, codtrabajo, desctrabajo, idtrabajopresuppadre, nivel, secuencia, tipolinea,
                                 qpresup, qunidad, idtipoobra)
VALUES (97800011, 97800001, '1', 'Cimentación', NULL, 0, 10, 1, 1, 1, 'GEN'),
       (97800012, 97800001, '1.1', 'Zapatas', 97800011, 1, 20, 0, 20, 20, 'GEN'),
       (97800013, 97800001, '2', 'Limpieza', NULL, 0, 30, 0, 1, 1, 'GEN')
ON CONFLICT DO NOTHING;
INSERT INTO tbobrapresupmaterial (idlineamaterial, idpresup, idtrabajopresup, secuencia, idmaterial, descmaterial, qunidad, qpresup,
                                  preciopresupmata, imppresupmata, precioventaa, imppresupmatventaa, udvaloracion, margenpresup)
VALUES (97800021, 97800001, 97800012, 10, 'OBRA-MAT', 'Hormigón HA-25', 1, 20, 80, 80, 100, 100, 1, 20)
ON CONFLICT DO NOTHING;
INSERT INTO tbobrapresupcentro (idlineacentro, idpresup, idtrabajopresup, secuencia, idcentro, desccentro, horasunidad, horaspresupcentro,
                                tasapresupcentroa, imppresupcentroa, precioventaa, imppresupcentroventaa)
VALUES (97800022, 97800001, 97800012, 20, 'GRUA', 'Grúa torre', 0.1, 2, 30, 3, 40, 4)
ON CONFLICT DO NOTHING;
INSERT INTO tbobrapresupgasto (idlineagasto, idpresup, idtrabajopresup, secuencia, idgasto, descgasto, imppresupgastoa, imppresupgastoventaa)
VALUES (97800023, 97800001, 97800012, 30, 'TR', 'Transporte', 5, 6)
ON CONFLICT DO NOTHING;
INSERT INTO tbobrapresupvarios (idlineavarios, idpresup, idtrabajopresup, secuencia, idvarios, descvarios, imppresupvariosa, imppresupvariosventaa)
VALUES (97800024, 97800001, 97800013, 10, 'VV', 'Varios de obra', 150, 200)
ON CONFLICT DO NOTHING;

-- A project (a construction project: TipoMnto 0): chapter 1 with the job 1.1 (10 m3 planned), its
-- planned material and an actual consumption, a pending certification and a billing schedule.
INSERT INTO tbobracabecera (idobra, nobra, descobra, idcliente, idclase, idtipoobra, tipomnto, estado, nivel, fechainicio, fechafin,
                            idmoneda, cambioa, cambiob, idtipoiva, idclasificacionobra)
VALUES (97800100, 'P-EJ-01', 'Nave industrial', 'O78CLI', 0, 'GEN', 0, 0, 0, '2024-02-01', '2024-12-31', 'EUR', 1, 1, 'O21', 'GEN')
ON CONFLICT DO NOTHING;
INSERT INTO tbobratrabajo (idtrabajo, idobra, codtrabajo, desctrabajo, idtrabajopadre, nivel, secuencia, tipolinea, estado, qprev, qunidad,
                           idtipoobra, facturable, tipofacturacion)
VALUES (97800111, 97800100, '1', 'Cimentación', NULL, 0, 10, 1, 0, 1, 1, 'GEN', true, 0),
       (97800112, 97800100, '1.1', 'Zapatas', 97800111, 1, 20, 0, 0, 10, 10, 'GEN', true, 1)
ON CONFLICT DO NOTHING;
INSERT INTO tbobramaterial (idlineamaterial, idobra, idtrabajo, secuencia, idmaterial, descmaterial, qunidad, qprev, precioprevmata,
                            impprevmata, precioventaa, impprevmatventaa, udvaloracion, margenprev, facturable, estado)
VALUES (97800121, 97800100, 97800112, 10, 'OBRA-MAT', 'Hormigón HA-25', 1, 10, 80, 80, 100, 100, 1, 20, true, 0)
ON CONFLICT DO NOTHING;
INSERT INTO tbobramaterialcontrol (idlineamaterialcontrol, idobra, idtrabajo, idlineamaterial, idmaterial, descmaterial, fecha, qreal,
                                   preciorealmata, imprealmata, facturable, actualizado)
VALUES (97800131, 97800100, 97800112, 97800121, 'OBRA-MAT', 'Hormigón HA-25', '2024-03-01', 4, 82, 328, true, 2)
ON CONFLICT DO NOTHING;
INSERT INTO tbobracertificacion (idcertificacion, idobra, ncertificacion, desccertificacion, fechacreacion, estado, tipocertificacion, copiagenerada)
VALUES (97800141, 97800100, 1, 'Certificación de marzo', '2024-03-31', 0, 1, false)
ON CONFLICT DO NOTHING;
INSERT INTO tbobracertificaciontrabajo (idlineacertificaciontrabajo, idcertificacion, idobra, idtrabajo, idtipocertificacion, qprev, qpi,
                                        piporc, piorigen, piporcorigen, total)
VALUES (97800142, 97800141, 97800100, 97800112, 1, 10, 4, 40, 4, 40, 4)
ON CONFLICT DO NOTHING;
INSERT INTO tbobratrabajotipofacturacion (idtipovencimiento, idobra, idtrabajo, descvencimiento, fechainicio, tipocadencia, cadencia, numefectos,
                                          importea, periodificable, criteriogeneracion)
VALUES (97800151, 97800100, 97800112, 'Hitos mensuales', '2024-03-31', 2, 1, 3, 400, false, 0)
ON CONFLICT DO NOTHING;
SELECT sprecalcularobra(97800100, 2);

-- A rental (TipoMnto 1) of scaffolding with its billing day and two holidays in its calendar.
INSERT INTO tbobracabecera (idobra, nobra, descobra, idcliente, idclase, idtipoobra, tipomnto, estado, nivel, fechainicio, fechafin,
                            idmoneda, cambioa, cambiob, idtipoiva, idclasificacionobra, diafacturacion)
VALUES (97800200, 'A-EJ-01', 'Alquiler de andamios', 'O78CLI', 0, 'ALQ', 1, 0, 0, '2024-04-01', '2024-06-30', 'EUR', 1, 1, 'O21', 'GEN', 1)
ON CONFLICT DO NOTHING;
INSERT INTO tbobratrabajo (idtrabajo, idobra, codtrabajo, desctrabajo, nivel, secuencia, tipolinea, estado, qprev, qunidad, idtipoobra,
                           facturable, tipofacturacion, tipofactalquiler)
VALUES (97800211, 97800200, '1', 'Andamiaje fachada', 0, 10, 0, 0, 1, 1, 'ALQ', true, 4, 6)
ON CONFLICT DO NOTHING;
INSERT INTO tbobramaterial (idlineamaterial, idobra, idtrabajo, secuencia, idmaterial, descmaterial, qunidad, qprev, precioprevmata,
                            impprevmata, precioventaa, impprevmatventaa, udvaloracion, tipofactalquiler, facturable, estado)
VALUES (97800221, 97800200, 97800211, 10, 'ALQ-AND', 'Andamio tubular (alquiler)', 1, 1, 3, 3, 5, 5, 1, 1, true, 0)
ON CONFLICT DO NOTHING;
INSERT INTO tbobratarifaalquiler (idobratarifaalquiler, idobra, tipo, tipodato, idarticulo, descarticulo, precio, dto1, dto2, dto3, udvaloracion)
VALUES (97800231, 97800200, 0, 1, 'ALQ-AND', 'Andamio tubular (alquiler)', 4.5, 10, 0, 0, 1)
ON CONFLICT DO NOTHING;
INSERT INTO tbcalendarioobra (idobra, fecha, tipodia, descripcion) VALUES
    (97800200, '2024-05-01', 1, 'Fiesta del trabajo'),
    (97800200, '2024-05-15', 1, 'Fiesta local')
ON CONFLICT DO NOTHING;
