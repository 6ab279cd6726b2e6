-- 079 Planificacion: the needs of the sources the planning launch dialogs tick besides orders, in
-- warehouse P079ALM where nothing is in stock. Bought items: P079-COBRA, a project's material (12
-- planned, 2 consumed); P079-CMNTO, a work order's planned material (7); P079-CTRAN, a transfer
-- request (9 asked, 4 received); P079-CPREV, forecast P079-PREV (6). Made items: P079-FOBRA in the
-- same project (5), P079-FMNTO in the same work order (3), and in the same transfer request the
-- finished P079-FPT (made and sold, 8) and the intermediate P079-FINT (made, not sold, 4).
INSERT INTO tbmaestroalmacen (idalmacen, descalmacen) VALUES ('P079ALM', 'Almacén de planificación 079') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, idudinterna, idudcompra, activo, compra, fabrica, venta)
VALUES ('P079-COBRA', 'Perfil para obra', 'UD', 'UD', true, true, false, false),
       ('P079-CMNTO', 'Junta de mantenimiento', 'UD', 'UD', true, true, false, false),
       ('P079-CTRAN', 'Tornillo para transferir', 'UD', 'UD', true, true, false, false),
       ('P079-CPREV', 'Tuerca prevista', 'UD', 'UD', true, true, false, false),
       ('P079-FOBRA', 'Bastidor para obra', 'UD', 'UD', true, false, true, false),
       ('P079-FMNTO', 'Soporte de mantenimiento', 'UD', 'UD', true, false, true, false),
       ('P079-FPT', 'Armario terminado', 'UD', 'UD', true, false, true, true),
       ('P079-FINT', 'Puerta de armario', 'UD', 'UD', true, false, true, false)
ON CONFLICT DO NOTHING;
INSERT INTO tbarticuloalmacen (idarticulo, idalmacen, predeterminado, stockfisico)
SELECT a, 'P079ALM', true, 0
  FROM unnest(ARRAY['P079-COBRA', 'P079-CMNTO', 'P079-CTRAN', 'P079-CPREV', 'P079-FOBRA', 'P079-FMNTO', 'P079-FPT', 'P079-FINT']) AS a
ON CONFLICT DO NOTHING;

INSERT INTO tbobracabecera (idobra, nobra, descobra) VALUES (9670001, 'OB-P079', 'Montaje de la nave 079');
INSERT INTO tbobramaterial (idlineamaterial, idobra, idmaterial, descmaterial, idalmacen, qprev, qreal, fechainicio)
VALUES (9670011, 9670001, 'P079-COBRA', 'Perfil para obra', 'P079ALM', 12, 2, '2027-06-01'),
       (9670012, 9670001, 'P079-FOBRA', 'Bastidor para obra', 'P079ALM', 5, 0, '2027-06-01');

INSERT INTO tbmntoot (idot, nrot, descot, idestadoot, fechasolicitud, fechainicio)
VALUES (9670002, 'OT-P079', 'Revisión de la línea 079', 'LA', '2027-05-20', '2027-06-05');
INSERT INTO tbmntootprevlinea (idmntootprev, idot, tipo, idarticulo, descarticulo, qprev)
VALUES (9670021, 9670002, 1, 'P079-CMNTO', 'Junta de mantenimiento', 7),
       (9670022, 9670002, 1, 'P079-FMNTO', 'Soporte de mantenimiento', 3);

INSERT INTO tbsolicitudtransferenciacabecera (idsolicitud, nsolicitud, fechasolicitud, idalmacenorigen, idalmacendestino)
VALUES (9670003, 'ST-P079', '2027-06-10', 'P079ALM', 'P048ALM');
INSERT INTO tbsolicitudtransferencialinea (idsolicitudlinea, idsolicitud, idarticulo, cantidadsolicitada, cantidadrecibida)
VALUES (9670031, 9670003, 'P079-CTRAN', 9, 4),
       (9670032, 9670003, 'P079-FPT', 8, 0),
       (9670033, 9670003, 'P079-FINT', 4, 0);

INSERT INTO tbprevisioncabecera (idprevision, descprevision, tipoprevision, planmaestro, fechaprevision)
VALUES ('P079-PREV', 'Previsión de tuercas', 0, false, '2027-06-15');
INSERT INTO tbprevisionlinea (idlineaprevision, idprevision, idarticulo, idalmacen, qprevista, fechaprevision)
VALUES (9670041, 'P079-PREV', 'P079-CPREV', 'P079ALM', 6, '2027-06-15');
