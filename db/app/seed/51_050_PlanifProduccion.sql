-- 050 PlanifProduccion: a made desk (P50-MESA: a bought top, one assembly operation of 30 minutes a
-- unit at centre P50CEN) with none in stock and an open sales order of 12 for it; the master
-- production plan P50-PMP (a forecast of finished items).
INSERT INTO tbmaestroalmacen (idalmacen, descalmacen) VALUES ('P50ALM', 'Almacén de montaje');
INSERT INTO tbmaestrocentro (idcentro, desccentro, tasaejecuciona, capacidad, programable)
VALUES ('P50CEN', 'Montaje de escritorios', 25, 8, true);
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, idtipo, idfamilia, idudinterna, precioestandara, idestado, activo, fabrica, compra, venta)
VALUES ('P50-MESA', 'Escritorio de montaje', 'A4PT', 'A4F1', 'UD', 120, 'ACT', true, true, false, true),
       ('P50-TABLA', 'Tabla de escritorio', 'A4MP', 'A4F2', 'UD', 30, 'ACT', true, false, true, false);
INSERT INTO tbarticuloalmacen (idarticulo, idalmacen, predeterminado, stockfisico)
VALUES ('P50-MESA', 'P50ALM', true, 0), ('P50-TABLA', 'P50ALM', true, 100);
INSERT INTO tbestructura (idestrcomp, idarticulo, idestructura, idcomponente, cantidad, merma, secuencia, factor, cantidadproduccion)
VALUES (995001, 'P50-MESA', 'E1', 'P50-TABLA', 1, 0, 10, 1, 1);
INSERT INTO tbarticuloestructura (idarticulo, idcomponente, cantidad, idestructura, principal)
VALUES ('P50-MESA', 'P50-TABLA', 1, 'E1', true);
INSERT INTO tbarticuloruta (idarticulo, idruta, descruta, principal) VALUES ('P50-MESA', 'R1', 'Montaje', true);
INSERT INTO tbruta (idrutaop, idarticulo, idruta, secuencia, tipooperacion, idoperacion, descoperacion, idcentro,
                    tiempoejecunit, udtiempoejec, tiempoprep, udtiempoprep, controlproduccion)
VALUES (995002, 'P50-MESA', 'R1', 10, 0, 'P50MONT', 'Montaje del escritorio', 'P50CEN', 30, 2, 0, 2, true);
INSERT INTO tbmaestrocliente (idcliente, desccliente) VALUES ('P50CLI', 'Oficinas del Centro');
INSERT INTO tbpedidoventacabecera (idpedido, npedido, fechapedido, idcliente, cambioa, cambiob, estado)
VALUES (995010, 'PV-P50-1', current_date, 'P50CLI', 1, 1, 0);
INSERT INTO tbpedidoventalinea (idlineapedido, idpedido, idarticulo, descarticulo, idalmacen, qpedida, qservida, estado, fechaentrega)
VALUES (995011, 995010, 'P50-MESA', 'Escritorio de montaje', 'P50ALM', 12, 0, 0, current_date + 20);
INSERT INTO tbprevisioncabecera (idprevision, descprevision, tipoprevision, planmaestro, fechaprevision)
VALUES ('P50-PMP', 'Plan maestro de escritorios', 0, true, current_date);
-- The centre works a shift of 8 hours (08:00 to 16:00) on weekdays from a week ago for three months.
INSERT INTO tbtipoturno (idtipoturno, desctipoturno) VALUES ('P50T', 'Jornada de montaje');
INSERT INTO tbtipoturnolinea (idtipoturno, inicio, fin, duracion)
VALUES ('P50T', '1900-01-01 08:00', '1900-01-01 16:00', 8);
INSERT INTO tbcalendariocentro (idcentro, fecha, tipodia, idtipoturno, factor)
SELECT 'P50CEN', d::date, 0, 'P50T', 1
  FROM generate_series(current_date - 7, current_date + 90, interval '1 day') d
 WHERE extract(isodow FROM d) < 6;
