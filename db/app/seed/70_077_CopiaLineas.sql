-- 077 Negocio: a sales order of two lines of two articles (a customer with its payment terms, a warehouse
-- and unit; 002's general VAT type),
-- whose lines MPED copies (Ctrl+C) and pastes (Ctrl+V) into a new order through
-- ProcesoCopiaLineas.Copiar.
INSERT INTO tbmaestroudmedida (idudmedida, descudmedida) VALUES ('CL077U', 'Unidad') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroalmacen (idalmacen, descalmacen, activo) VALUES ('CL077ALM', 'Almacén de copias', true) ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocondicionpago (idcondicionpago, desccondicionpago, dtoprontopago, recfinan) VALUES ('CL077', 'A 30 días', 0, 0);
INSERT INTO tbmaestrocliente (idcliente, desccliente, cifcliente, idmoneda, idcondicionpago)
VALUES ('CL077CLI', 'Copias del Sur', 'B00000077', 'EUR', 'CL077');
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, activo, idudventa, idudinterna, gestionstockporlotes, idtipoiva)
VALUES ('CL077-ART1', 'Bisagra de latón', true, 'CL077U', 'CL077U', false, 'V002G'),
       ('CL077-ART2', 'Cerradura de seguridad', true, 'CL077U', 'CL077U', false, 'V002G');
INSERT INTO tbpedidoventacabecera (idpedido, npedido, fechapedido, idcliente, idmoneda, idcondicionpago, cambioa, cambiob, estado)
VALUES (9650001, 'PV077-1', '2026-06-10', 'CL077CLI', 'EUR', 'CL077', 1, 1, 0);
INSERT INTO tbpedidoventalinea (idlineapedido, idpedido, idordenlinea, idarticulo, descarticulo, idalmacen, idudmedida, idudinterna,
                                idtipoiva, factor, qpedida, qinterna, qservida, precio, udvaloracion, importe, importea, importeb,
                                fechaentrega, estado)
VALUES (9650001, 9650001, 1, 'CL077-ART1', 'Bisagra de latón', 'CL077ALM', 'CL077U', 'CL077U', 'V002G', 1, 12, 12, 0, 3, 1, 36, 36, 36,
        '2026-06-20', 0),
       (9650002, 9650001, 2, 'CL077-ART2', 'Cerradura de seguridad', 'CL077ALM', 'CL077U', 'CL077U', 'V002G', 1, 5, 5, 0, 7, 1, 35, 35, 35,
        '2026-06-20', 0);
