-- 075 Mnto: what the work orders start from. The order states (SO requested, LA launched, EC in
-- progress, EM waiting for material, CE closed: the closing one), the order types (corrective,
-- preventive), the priorities, the orders' counter (OT, their default) and the parameters the
-- orders read: the state and priority of a new order (ESTADOOT, PRIORIDOT), the hour type their
-- labour is priced at (HORAPRED) and the supplier type of the contractors (TPROVCONTR). A few
-- masters to try an order with: an asset class, state and zone, an asset, a trade, a category and
-- an hour type with its price, and a preventive plan.
INSERT INTO tbmntootestado (idestadoot, descestadoot, cierre) VALUES
    ('SO', 'Solicitada', false), ('LA', 'Lanzada', false), ('EC', 'En curso', false),
    ('EM', 'En espera de material', false), ('CE', 'Cerrada', true)
ON CONFLICT DO NOTHING;
INSERT INTO tbmntoottipo (idtipoot, desctipoot, tipo) VALUES ('COR', 'Correctivo', 0), ('PRE', 'Preventivo', 1)
ON CONFLICT DO NOTHING;
INSERT INTO tbmntootprioridad (idprioridad, descprioridad) VALUES (1, 'Urgente'), (2, 'Normal'), (3, 'Baja')
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocontador (idcontador, desccontador, texto, contador, longitud, numerico, contadorini, contadorfin)
VALUES ('OT', 'Órdenes de trabajo', 'OT', 1, 6, false, 1, 999999)
ON CONFLICT DO NOTHING;
INSERT INTO tbentidadcontador (entidad, idcontador, predeterminado) VALUES ('MntoOT', 'OT', true)
ON CONFLICT DO NOTHING;
INSERT INTO tbparametro (idparametro, descparametro, valor) VALUES
    ('ESTADOOT', 'Estado de una orden de trabajo nueva', 'SO'),
    ('PRIORIDOT', 'Prioridad de una orden de trabajo nueva', '2'),
    ('HORAPRED', 'Tipo de hora predeterminado', 'N'),
    ('TPROVCONTR', 'Tipo de proveedor de las contratas', 'CON')
ON CONFLICT DO NOTHING;

INSERT INTO tbmntoclaseactivo (idclaseactivo, descclaseactivo) VALUES ('MAQ', 'Maquinaria') ON CONFLICT DO NOTHING;
INSERT INTO tbmntoestadoactivo (idestadoactivo, descestadoactivo, color) VALUES
    ('OP', 'Operativo', 65280), ('AV', 'Averiado', 255) ON CONFLICT DO NOTHING;
INSERT INTO tbmntozona (idzona, desczona) VALUES ('NAVE1', 'Nave 1') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroactivo (idactivo, descactivo, idclaseactivo, idestadoactivo, idzona, costeparada) VALUES
    ('PRENSA1', 'Prensa hidráulica 1', 'MAQ', 'OP', 'NAVE1', 120) ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrooficio (idoficio, descoficio) VALUES ('MEC', 'Mecánico') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocategoria (idcategoria, desccategoria) VALUES ('OF1', 'Oficial de primera') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrohora (idhora, deschora) VALUES ('N', 'Normal'), ('E', 'Extra') ON CONFLICT DO NOTHING;
INSERT INTO tbhoracategoria (idcategoria, idhora, fechadesde, preciohoraa, precioventaa) VALUES
    ('OF1', 'N', '2000-01-01', 25, 40), ('OF1', 'E', '2000-01-01', 35, 55) ON CONFLICT DO NOTHING;
INSERT INTO tbpreventivocabecera (idpreventivo, descpreventivo, tiempoprev, paradaprev) VALUES
    ('REV-MENS', 'Revisión mensual', 2, 2) ON CONFLICT DO NOTHING;
INSERT INTO tbpreventivoactivo (idlineaactivo, idpreventivo, idactivo, contadorfecha, fechainicio, periodo, tipoperiodo,
                                obligatorio, criterio, sabadoexcluido, domingoexcluido, ordenruta, coeficiente)
VALUES (750001, 'REV-MENS', 'PRENSA1', 1, '2026-01-05', 1, 2, true, 0, true, true, 10, 100)
ON CONFLICT DO NOTHING;
